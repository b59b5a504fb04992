/*
 * Wraps WinForms message boxes, a hand-built text input form and the folder, open and save file
 * pickers behind static methods that share one window title. The info, error, warning and input
 * dialogs set the shared DialogOpened flag while they are modal and clear it afterwards, so other
 * code can tell whether one of them is showing. The yes/no dialog and the file pickers leave the
 * flag untouched. Error and warning dialogs that receive an exception also pass it to the logger
 * and ask it for a log file named after the current time.
 */
using System;
using System.Windows.Forms;
using it.dratefen.logger;

namespace it.dratefen.utility
{
    /// <summary>
    /// Helper to manage all dialog opened
    /// </summary>
    public class HelperDialog
    {
        /// <summary>
        /// Title of dialog
        /// </summary>
        public static string DialogTitle { get; set; }
        /// <summary>
        /// Shared by every caller and set to true only from the start to the end of a modal info,
        /// error, warning or input dialog.
        /// </summary>
        public static bool DialogOpened = false;

        /// <summary>
        /// Show info dialog with message
        /// </summary>
        /// <param name="message">Message</param>
        public static void InfoDialog(string message)
        {
            DialogOpened = true;
            MessageBox.Show(message, DialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
            DialogOpened = false;
        }
        /// <summary>
        /// Show error dialog with message
        /// </summary>
        /// <param name="message">Message</param>
        /// <param name="ex">Exception</param>
        public static void ErrorDialog(string message, Exception ex = null)
        {
            DialogOpened = true;
            MessageBox.Show(message, DialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Error);
          
            // The flag is cleared as soon as the box closes, before any logging, so the logging
            // step runs with DialogOpened already false.
            DialogOpened = false;
            
            if (ex != null)
            {
                // Builds a file name suffix from the current time by dropping spaces and turning
                // colons and slashes, which file names cannot hold, into underscores. The exact
                // text follows the current culture's date format and has one-second resolution, so
                // two calls in the same second yield the same name.
                string number = DateTime.Now.ToString().Replace(" ", "").Replace(":", "_").Replace("/", "_");
                Logger.Add(LogLevel.INFO, message, ex);
                Logger.ToFile(string.Format("VPNCENTER_{0}.log", number), LogFilePosition.ROOT_DIRECTORY);

            }
        }
        /// <summary>
        /// Show warning dialog with message
        /// </summary>
        /// <param name="message">Message</param>
        /// <param name="ex">Exception</param>
        public static void WarningDialog(string message, Exception ex = null)
        {
            DialogOpened = true;
            MessageBox.Show(message, DialogTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning);
            
            DialogOpened = false;
            if (ex != null)
            {
                // Same time-stamped logging as in ErrorDialog, done only when an exception is
                // given.
                string number = DateTime.Now.ToString().Replace(" ", "").Replace(":", "_").Replace("/", "_");
                Logger.Add(LogLevel.INFO, message, ex);
                Logger.ToFile(string.Format("VPNCENTER_{0}.log", number), LogFilePosition.ROOT_DIRECTORY);

            }
        }
        /// <summary>
        /// YesNo dialog
        /// </summary>
        /// <param name="message">Message</param>
        /// <returns>Return true in Yes case</returns>
        public static bool YesNoDialog(string message)
        {
            // Any result other than Yes returns false.
            return MessageBox.Show(message, DialogTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes;
        }
        /// <summary>
        /// Input dialog
        /// </summary>
        /// <param name="text">Pre-set text</param>
        /// <param name="textcaption">Message caption</param>
        /// <param name="caption">Window caption</param>
        /// <returns>Returned value inserted or null in cancel case</returns>
        public static string InputDialog(string text, string textcaption, string caption)
        {
            DialogOpened = true;
            // Builds the prompt in code as a fixed 455 by 150 form with no control box, so the Ok
            // and Cancel buttons are the intended way to close it.
            Form prompt = new Form();

            prompt.FormBorderStyle = FormBorderStyle.FixedDialog;
            prompt.ControlBox = false;
            prompt.ShowIcon = false;
            prompt.ShowInTaskbar = false;
            prompt.Width = 455;
            prompt.Height = 150;
            prompt.Text = caption;
            prompt.StartPosition = FormStartPosition.CenterScreen;

            Label textLabel = new Label() { Left = 25, Top = 30, Text = textcaption, Width = 300 };
            TextBox textBox = new TextBox() { Left = 25, Top = 50, Width = 400, Text = text };
            Button confirmation = new Button() { Text = "Ok", Left = 215, Width = 100, Top = 85 };
            Button cancel = new Button() { Text = "Cancel", Left = 325, Width = 100, Top = 85 };
            // Each button sets DialogResult before closing, which is the value ShowDialog below
            // returns.
            confirmation.Click += (sender, e) => { prompt.DialogResult = DialogResult.OK; prompt.Close(); };
            cancel.Click += (sender, e) => { prompt.DialogResult = DialogResult.Cancel; prompt.Close(); };
            prompt.Controls.Add(textBox);
            prompt.Controls.Add(confirmation);
            prompt.Controls.Add(cancel);
            prompt.Controls.Add(textLabel);
            // Enter triggers Ok. No CancelButton is set, so Escape does not close the form.
            prompt.AcceptButton = confirmation;



            // Any result other than OK returns null, while confirming an empty box returns an
            // empty string, so callers can tell cancel from empty input.
            if (prompt.ShowDialog() == DialogResult.OK)
            {
                DialogOpened = false;
                return textBox.Text;
            }
            else
            {
                DialogOpened = false;
                return null;
            }
        }
        /// <summary>
        /// Select folder dialog
        /// </summary>
        /// <param name="start">Starting folder</param>
        /// <returns>Select folder, ot null in cancel case</returns>
        public static string SelectFolder(string start)
        {
            // The using block disposes the dialog on every path. A blank or whitespace-only
            // selection is treated the same as cancel and gives null.
            using (var folderDialog = new FolderBrowserDialog())
            {
                folderDialog.SelectedPath = start;
                if (folderDialog.ShowDialog() == DialogResult.OK && !string.IsNullOrWhiteSpace(folderDialog.SelectedPath))
                {
                    return folderDialog.SelectedPath;
                }
            }
            return null;
        }
        public static string OpenFile(string filter, string start)
        {
            // Returns the chosen file path, or null on cancel. The start argument sets the folder
            // the dialog opens in.
            OpenFileDialog open = new OpenFileDialog() { Filter = filter };
            open.InitialDirectory = start;
            if (open.ShowDialog() == DialogResult.OK)
                return open.FileName;
            return null;
        }
        public static string SaveAs(string filter, string start, string path)
        {
            SaveFileDialog save = new SaveFileDialog() { Filter = filter };
            // If path is an existing folder the dialog opens there, otherwise in start. Path is
            // also offered as the suggested file name.
            save.InitialDirectory = System.IO.Directory.Exists(path) ? path : start;
            save.FileName = path;
            if (save.ShowDialog() == DialogResult.OK)
                return save.FileName;
            return null;

        }
    }
}
