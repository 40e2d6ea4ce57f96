/*
 * Holds an integer code and a text message as public fields.
 */
namespace RegistratoriCassaRT.Ditron
{
    public class DitronCmd
    {
        public int code;
        public string msg;
    }

}
