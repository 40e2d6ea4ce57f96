/*
 * Maps one source code string to a destination code string.
 */
namespace Presenze.Model
{
    public class ConversioneCodici
    {
        public string CodiceOrigine { get; set; }
        public string CodiceDestinazione { get; set; }
    }
}
