// Stands for the Windows Forms message box (System.Windows.Forms), which the Windows Desktop
// runtime holds and Linux lacks, so that the tests can run the code that shows messages: a
// message is written to the console and kept in Shown instead of opening a window. Only the tests
// reference it; the program itself uses the real Windows Forms.
namespace System.Windows.Forms
{
    public enum DialogResult
    {
        None = 0,
        OK = 1
    }

    public static class MessageBox
    {
        /// <summary>
        /// The messages shown, oldest first.
        /// </summary>
        public static readonly System.Collections.Generic.List<string> Shown = new System.Collections.Generic.List<string>();

        public static DialogResult Show(string text)
        {
            lock (Shown) Shown.Add(text);
            System.Console.WriteLine(text);
            return DialogResult.OK;
        }
    }
}
