/*
 * Holds one customer or supplier record. In the bills view model, a bill's customer is found by
 * Id. Its Zona, Nazione, IdRegione, IdProvincia, IdSettoreAttivita and Id go through the customer
 * filters, and RagionprineVane is copied into each print row.
 */
namespace GestioneEffetti.Model
{
    public class ClientiFornitori
    {

        public int Id { get; set; }

        public int IdAnagrafica { get; set; }

        public string RagionprineVane { get; set; }

        public int Codice { get; set; }

        public string RicercaBreve { get; set; }

        public string CodiceFiscale { get; set; }

        public string PartitaIva { get; set; }

        public string DescrizioneInterna { get; set; }

        public string CondizionePagamento { get; set; }

        public string Telefono { get; set; }

        public string Iban { get; set; }

        public bool? swRaggruppamentoEffetti { get; set; }

        public int? IdSettoreAttivita { get; set; }

        public string Nazione { get; set; }

        public short? IdRegione { get; set; }

        public short? IdProvincia { get; set; }

        public string Zona { get; set; }



    }
}
