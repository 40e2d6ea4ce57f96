/*
 * Carries a single text result in one public, mutable field.
 */
namespace RegistratoriCassaRT.Ditron
{
    public class DitronInit
    {
        public string result;
    }

}
