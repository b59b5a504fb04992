/*
 * Declares two event handler signatures, each taking a sender and its own event arguments.
 */
namespace it.dratefen.updater
{
    public delegate void OnUpdateAvailableHandler(object sender, OnUpdateAvailableHandlerEventArgs e);
    public delegate void OnUpdateDownloadCompleteHandler(object sender, OnUpdateDownloadCompleteHandlerEventArgs e);
}
