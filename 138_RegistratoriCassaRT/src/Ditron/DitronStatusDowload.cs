/*
 * Pairs an integer status with a file name, both public fields.
 */
namespace RegistratoriCassaRT.Ditron
{
    public class DitronStatusDowload
    {
        public int status;
        public string fileName;
    }

}
