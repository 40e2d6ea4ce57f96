// Stands for the WPF window and message box (PresentationFramework), which the Windows Desktop
// runtime holds and Linux lacks, so that the tests can run library code whose methods name a window
// or a message box in a branch they don't take (the runtime needs the types to compile the method).
// A message is written to the console and kept in Shown, and answered with None (closed with no
// choice); a window shown is kept in Shown and opens nothing (a dialog answers null, closed with
// no choice). Only the tests reference it; the program itself uses the real WPF.
namespace System.Windows
{
    public enum MessageBoxButton
    {
        OK = 0,
        OKCancel = 1,
        YesNoCancel = 3,
        YesNo = 4
    }

    public enum MessageBoxImage
    {
        None = 0,
        Error = 16,
        Question = 32,
        Warning = 48,
        Information = 64
    }

    public enum MessageBoxResult
    {
        None = 0,
        OK = 1,
        Cancel = 2,
        Yes = 6,
        No = 7
    }

    public static class MessageBox
    {
        /// <summary>
        /// The messages shown, oldest first.
        /// </summary>
        public static readonly System.Collections.Generic.List<string> Shown = new System.Collections.Generic.List<string>();

        public static MessageBoxResult Show(string messageBoxText)
        {
            return Show(messageBoxText, null, MessageBoxButton.OK, MessageBoxImage.None);
        }

        public static MessageBoxResult Show(string messageBoxText, string caption)
        {
            return Show(messageBoxText, caption, MessageBoxButton.OK, MessageBoxImage.None);
        }

        public static MessageBoxResult Show(string messageBoxText, string caption, MessageBoxButton button)
        {
            return Show(messageBoxText, caption, button, MessageBoxImage.None);
        }

        public static MessageBoxResult Show(string messageBoxText, string caption, MessageBoxButton button, MessageBoxImage icon)
        {
            lock (Shown) Shown.Add(messageBoxText);
            System.Console.WriteLine(messageBoxText);
            return MessageBoxResult.None;
        }

        public static MessageBoxResult Show(string messageBoxText, string caption, MessageBoxButton button, MessageBoxImage icon, MessageBoxResult defaultResult)
        {
            return Show(messageBoxText, caption, button, icon);
        }
    }

    public class Window
    {
        /// <summary>
        /// The windows shown, oldest first.
        /// </summary>
        public static readonly System.Collections.Generic.List<Window> Shown = new System.Collections.Generic.List<Window>();

        public void Show()
        {
            lock (Shown) Shown.Add(this);
        }

        public bool? ShowDialog()
        {
            Show();
            return null;
        }
    }
}
