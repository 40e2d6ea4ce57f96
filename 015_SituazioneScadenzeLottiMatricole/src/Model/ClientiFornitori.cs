/*
 * A plain counterpart record. It pairs IdAnagrafica with code, tax ids, payment, phone, bank and
 * location fields. Every field can be set with no validation.
 */
namespace SituazioneScadenzeLottiMatricole.Model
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
        /// <summary>
        /// Nullable bool, so null stays distinct from false and readers must handle three states.
        /// </summary>
        public bool? swRaggruppamentoEffetti { get; set; }
        public int? IdSettoreAttivita { get; set; }
        public string Nazione { get; set; }
        /// <summary>
        /// IdRegione and IdProvincia are nullable shorts, while Nazione and Zona are free strings.
        /// </summary>
        public short? IdRegione { get; set; }     
        public short? IdProvincia { get; set; }      
        public string Zona { get; set; }        

        #region Constructors

        public ClientiFornitori()
        {
        }

        #endregion
    }

}
