/*
 * Groups progress counters, a code and message with two sub-objects.
 */
namespace RegistratoriCassaRT.Ditron
{
    public class DitronStatus
    {
        public int status;
        public int percentage;
        public int currline;
        public int code;
        public string msg;
        /// <summary>
        /// Null unless assigned, as is download below.
        /// </summary>
        public DitronStatusNested nested;
        public DitronStatusDowload download;
    }

}
