/*
 * MainScanner is declared with an empty body and performs no work.
 */
using ICSharpCode.SharpZipLib.Zip;
using MimeKit;

namespace Libreria
{
    public static class Scanner
    {
        public static void MainScanner()
        {
        }
    }
}
