/*
 * Converts a character count to a width: 8 per character plus 6.
 */
namespace Controlli
{
    public static class DimensioneCarettere
    {
        public static double Calcola(int caratteri)
        {
            return (caratteri * 8) + 6;
        }
    }
}
