/*
 * Resolves a printer role for a record by the till number in its fiscal number, otherwise by
 * setting up a register for its structure and Sezionale.
 */
namespace LibreriaStampe.Hotel.ContoHotel
{
    public static partial class Metodi
    {
        private static Libreria.Model.stampantiruoli? CercaRT(dynamic record)
        {
            Libreria.Model.stampantiruoli? result = null;

            if (!string.IsNullOrEmpty(record.NumeroFiscale) && record.NumeroFiscale.Length >= 22)
            {
                if (record.NumeroFiscale != null && (record.NumeroFiscale.StartsWith("RS") || record.NumeroFiscale.StartsWith("AN")))
                {
                    // Length of at least 22 keeps Substring from throwing; exactly 22 gives an
                    // empty till number, skipped below.
                    string numerotill = record.NumeroFiscale.Substring(22);

                    if (!string.IsNullOrEmpty(numerotill))
                        result = Libreria.Stampante.CercaRegistratore(numerotill);
                }
            }
            // Reached when the prefix isn't RS or AN, or no register matched.
            if(result == null)
            {
                result = Libreria.Stampante.ImpostaRegistratore(new LibreriaModelStampe.Model.RegistratoreCassa(), record.IdStrutturaRicettiva, record.Sezionale);
            }
            return result; 
        }
        
    }
}
