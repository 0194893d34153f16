// Stands in for Microsoft.WindowsAPICodePack.Dialogs (CommonOpenFileDialog, CommonFileDialogResult): the shell dialog as the WinForms folder or file dialog.
using System.Windows.Forms;

namespace Microsoft.WindowsAPICodePack.Dialogs
{
    public enum CommonFileDialogResult { None, Ok, Cancel }

    public class CommonOpenFileDialog
    {
        public string InitialDirectory { get; set; }
        public bool IsFolderPicker { get; set; }
        public string FileName { get; set; }

        /// <summary>
        /// Picks a folder (IsFolderPicker) or a file, starting in InitialDirectory; FileName is the choice.
        /// </summary>
        public CommonFileDialogResult ShowDialog()
        {
            if (IsFolderPicker)
            {
                using var folder = new FolderBrowserDialog { SelectedPath = InitialDirectory ?? "" };
                return Result(folder.ShowDialog(), folder.SelectedPath);
            }
            using var file = new OpenFileDialog { InitialDirectory = InitialDirectory ?? "" };
            return Result(file.ShowDialog(), file.FileName);
        }

        private CommonFileDialogResult Result(DialogResult result, string choice)
        {
            if (result != DialogResult.OK)
            {
                return CommonFileDialogResult.Cancel;
            }
            FileName = choice;
            return CommonFileDialogResult.Ok;
        }
    }
}
