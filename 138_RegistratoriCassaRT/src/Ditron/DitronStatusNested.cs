/*
 * Repeats the first five DitronStatus fields, without any sub-objects.
 */
namespace RegistratoriCassaRT.Ditron
{
    public class DitronStatusNested
    {
        public int status;
        public int percentage;
        public int currline;
        public int code;
        public string msg;
    }

}
