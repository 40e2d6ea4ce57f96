/*
 * Extends the shared company model with an F24 payment type and an IBAN.
 */
namespace AccontoIva.Model
{
    public class Aziende: GestioneAnagrafica.Model.Aziende
    {
        public string TipoVersamentoF24 { get; set; } 
        public string Iban { get; set; }
    }
}
