Namespace Controlli

    ''' <summary>
    ''' Each member is a single bit, and callers combine them with Or. For example, ReturnOnlyFSDirs
    ''' Or NewDialogStyle gives &amp;H41. There is no Flags attribute, so ToString on a combination
    ''' gives a number, not member names. BIF_USENEWUI in the member comments stands for
    ''' NewDialogStyle Or EditBox, which is &amp;H50. Validate has no effect unless EditBox is also
    ''' set.
    ''' </summary>
    Public Enum BrowseFlags
        ''' <summary>
        ''' Only return file system directory. If the user selects folders that are 
        ''' not part of the file system, the ok button is unavailable.
        ''' </summary>
        ReturnOnlyFSDirs = &H1

        ''' <summary>
        ''' No go below domain level
        ''' </summary>
        DontGoBelowDomain = &H2

        ''' <summary>
        ''' Include a status area in the dialog box. The callback function can set the state 
        ''' text.
        ''' </summary>
        ShowStatusText = &H4

        ''' <summary>
        ''' Return file system ancestors. If the user selects anyhting other than a 
        ''' file system ancestor the OK button is unavailable.
        ''' </summary>
        ReturnFSancestors = &H8

        ''' <summary>
        ''' Include an edit control in the browse dialog box that allows the user to type 
        ''' the name of an item.
        ''' </summary>
        EditBox = &H10

        ''' <summary>
        ''' If the user types an invalid name into the edit box, the browse dialog box 
        ''' will call the application's BrowseCallbackProc with the BFFM_VALIDATEFAILED 
        ''' message. This flag is ignored if BIF_EDITBOX is not specified.
        ''' </summary>
        Validate = &H20

        ''' <summary>
        ''' Use the new user interface. If the application uses version 4.71 of Shlobj.dll, 
        ''' this flag uses the new user interface even if OleInitialize() or CoInitialize() 
        ''' has not been called.
        ''' </summary>
        NewDialogStyle = &H40

        ''' <summary>
        ''' Allow URLs to be displayed or entered. (Requires BIF_USENEWUI.)
        ''' </summary>
        BrowseIncludeURLs = &H80

        ''' <summary>
        ''' Version 5.0. Add a usage hint to the folder browser dialog. 
        ''' </summary>
        AddUsageHint = &H100

        ''' <summary>
        ''' Version 6.0. Do not include the New Folder button in the browse dialog box.
        ''' </summary>
        NoNewFolderButton = &H200

        ''' <summary>
        ''' Version 5.0. Allows the user to select the networks Computers. If this value 
        ''' is combined with BIF_BROWSEINCLUDEURLS, the user can type a UNC path for a 
        ''' printer.
        ''' </summary>
        BrowseForComputer = &H1000

        ''' <summary>
        ''' Version 5.0. Allows the user to select the network Printers.  If this value 
        ''' is combined with BIF_BROWSEINCLUDEURLS, the user can type a UNC path for a 
        ''' printer.
        ''' </summary>
        BrowseForPrinter = &H2000

        ''' <summary>
        ''' Version 5.0+. The browse dialog box can display files as well as folders. (Requires BIF_USENEWUI.) 
        ''' </summary>
        IncludeFiles = &H4000

        ''' <summary>
        ''' Version 6.0+. The browse dialog box can display sharable resources on remote 
        ''' systems. It is intended for applications that want to expose remote resources 
        ''' to local clients. (Requires BIF_USENEWUI.)
        ''' </summary>
        ShowShareable = &H8000

        BIF_RETURNONLYFSDIRS = ReturnOnlyFSDirs
        BROWSE_ONLY_DIRS = ReturnOnlyFSDirs
        brsRetOnlyFS = ReturnOnlyFSDirs
        SHOW_ONLY_SAFE_DIRS = DontGoBelowDomain
        brsShowNewFolderButton = NewDialogStyle
    End Enum

End Namespace
