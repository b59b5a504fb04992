/*
 * Enumerates five workspace location choices, one of them Custom, for other code to select.
 */
using System.DirectoryServices;
using System.DirectoryServices.AccountManagement;

namespace PelleTra
{
    public enum WorkspaceDirectory
    {
        Custom,
        Desktop,
        Documents,
        CommonDocuments,
        PWD
    }
}
