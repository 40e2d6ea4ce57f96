namespace RegistratoriCassaRT.Ditron
{
    public class DitronClose
    {
        /// <summary>
        /// When the reply omits this key, error stays at bridator default 0.
        /// </summary>
        public int error;

    }

}
