/*
 * Holds one company: the link to its registry record, legal and tax settings, Costituzione
 * details, and INAIL and FE settings. It also has a long set of child lists covering stock,
 * payroll, declarations, accounting, billing and condomini data. Every list starts empty on a new
 * instance, so code can add to any of them or count them without a null check, as long as nothing
 * later sets one to null. Two references point to anagrafica, and two lists each hold
 * movimentiparcellazione and parcella; a name suffix keeps each pair apart.
 */
using System;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Linq.Expressions;
using Libreria;

namespace Libreria.Model
{
    public class aziende
    {
		/// <summary>
		/// The key is a short, so ids go up to 32767 at most. Types that point at a company, such
		/// as aziendeappalto with its short IdAzienda, use the same width.
		/// </summary>
		public short Id { get; set; }
		/// <summary>
		/// Not nullable, so every company carries a registry id, unlike DomiciliazioneAtti, which
		/// may be null.
		/// </summary>
		public int IdAnagrafica { get; set; }
		/// <summary>
		/// Codice is a short separate from Id, and nothing here ties the two values together.
		/// </summary>
		public short Codice { get; set; }
		public Nullable<int> NaturaGiuridica { get; set; }
		public Nullable<int> StatoSocieta { get; set; }
		public Nullable<int> SituazioneImposta { get; set; }
		/// <summary>
		/// The start and end of activity are both optional, and nothing here checks that the end
		/// comes after the start.
		/// </summary>
		public Nullable<System.DateTime> DataInizioAttivita { get; set; }
		public Nullable<System.DateTime> DataFineAttivita { get; set; }
		/// <summary>
		/// The Costituzione fields form one group, and each one may stay null.
		/// </summary>
		public Nullable<System.DateTime> CostituzioneData { get; set; }
		public string CostituzioneNotaio { get; set; }
		public string CostituzioneComune { get; set; }
		public string CostituzioneRepertorio { get; set; }
		public string SiglaSocieta { get; set; }
		public string CodiceFiscaleAziendaFusione { get; set; }
		public string FormaGiuridica { get; set; }
		/// <summary>
		/// The accounting period start and end are nullable ints, not dates, so what they hold
		/// depends on the code that reads them.
		/// </summary>
		public Nullable<int> PeriodoContabilitaInizio { get; set; }
		public Nullable<int> PeriodoContabilitaFine { get; set; }
		/// <summary>
		/// An optional decimal amount with a separate nullable flag next to it; a null flag is
		/// distinct from false.
		/// </summary>
		public Nullable<decimal> CapitalprineVane { get; set; }
		public Nullable<bool> CapitalprineVaneVersato { get; set; }
		public string CapoGruppoNome { get; set; }
		public string CapoGruppoPaese { get; set; }
		public Nullable<System.DateTime> CoopDataIscrizione { get; set; }
		public string CoopNumeroIscrizione { get; set; }
		/// <summary>
		/// DomiciliazioneAtti is a nullable int kept next to a second anagrafica reference whose
		/// name carries the same suffix.
		/// </summary>
		public Nullable<int> DomiciliazioneAtti { get; set; }
		public Nullable<int> EsercizioCorrente { get; set; }
		public Nullable<int> StrutturaBilancio { get; set; }
		public Nullable<int> Studio { get; set; }
		public Nullable<System.DateTime> StudioInizioRapporto { get; set; }
		public Nullable<System.DateTime> StudioFineRapporto { get; set; }
		public string TipoVersamentoF24 { get; set; }
		/// <summary>
		/// InailSede and InailNumero are ints, while InailControCodice is a byte limited to 0 to
		/// 255.
		/// </summary>
		public Nullable<int> InailSede { get; set; }
		public Nullable<int> InailNumero { get; set; }
		public Nullable<byte> InailControCodice { get; set; }
		public Nullable<bool> IrregolaritaContributiva { get; set; }
		public Nullable<bool> swPresenzeOnline { get; set; }
		public string LogoVendite { get; set; }
		public string CameraCommercio { get; set; }
		public string NumeroIscrizioneRegistro { get; set; }
		public Nullable<bool> swSocioUnico { get; set; }
		public string SocietaAttivitaDirezioneCoordinamento { get; set; }
		public string CodiceBilancioCEE { get; set; }
		/// <summary>
		/// ForzaDisabili and its exclusion flag are both nullable, so either can be unset without
		/// the other.
		/// </summary>
		public Nullable<int> ForzaDisabili { get; set; }
		public Nullable<bool> swEsclusioneForzaDisabili { get; set; }
		public string TipoServizioOnline { get; set; }
		public string EmailFiscalista { get; set; }
		public string PasswordZip { get; set; }
		/// <summary>
		/// The FE fields form one group: a nullable id, the address and type for sending XML, an
		/// import folder and two deferred-send flags.
		/// </summary>
		public Nullable<int> FEIdFE { get; set; }
		public string FEIndirizzoEmailInvioXML { get; set; }
		public string FETipoInvioXML { get; set; }
		public string FECartellaImportFile { get; set; }
		public Nullable<bool> FEswInvioDifferito { get; set; }
		public Nullable<bool> FEswInvioDifferitoEmail { get; set; }
		/// <summary>
		/// A null in these sw flags is distinct from false, so code that wants to treat null as
		/// false must test for it explicitly, for example with == true.
		/// </summary>
		public Nullable<bool> swEsclusioneDecontribuzioneSUD { get; set; }
		public Nullable<bool> swPassaggioCentroPaghe { get; set; }

        /// <summary>
        /// Single references to related records, virtual so a subclass can override their getters
        /// and setters.
        /// </summary>
        public virtual anagrafica anagrafica { get; set; }
        /// <summary>
        /// Second reference to anagrafica, kept apart from the first by its suffix.
        /// </summary>
        public virtual anagrafica anagrafica_DomiciliazioneAtti { get; set; }
        public virtual pianoconti pianoconti { get; set; }
        public virtual studio studio { get; set; }
        /// <summary>
        /// Each child list starts empty on a new instance. Replacing a list through its setter
        /// leaves this object no longer referencing the items of the old list.
        /// </summary>
        public virtual List<aziendeattivita> aziendeattivita { get; set; } = new List<aziendeattivita>();
        public virtual List<articoli> articoli { get; set; } = new List<articoli>();
        public virtual List<agenti> agenti { get; set; } = new List<agenti>();
        public virtual List<aziendeenti> aziendeenti { get; set; } = new List<aziendeenti>();
        public virtual List<aziendestudio> aziendestudio { get; set; } = new List<aziendestudio>();
        public virtual List<aziendeinailposizioni> aziendeinailposizioni { get; set; } = new List<aziendeinailposizioni>();
        public virtual List<rapportilavoro> rapportilavoro { get; set; } = new List<rapportilavoro>();
        public virtual List<aziendedatiannuali> aziendedatiannuali { get; set; } = new List<aziendedatiannuali>();
        public virtual List<aziendecarichprinevani> aziendecarichprinevani { get; set; } = new List<aziendecarichprinevani>();
        public virtual List<aziendeappalto> aziendeappalto { get; set; } = new List<aziendeappalto>();
        public virtual List<aziendecantieri> aziendecantieri { get; set; } = new List<aziendecantieri>();
        public virtual List<listinovendita> listinovendita { get; set; } = new List<listinovendita>();
        public virtual List<aziendesedi> aziendesedi { get; set; } = new List<aziendesedi>();
        public virtual List<rapportilavoroprecedenti> rapportilavoroprecedenti { get; set; } = new List<rapportilavoroprecedenti>();
        public virtual List<deposito> deposito { get; set; } = new List<deposito>();
        public virtual List<prezzinetti> prezzinetti { get; set; } = new List<prezzinetti>();
        public virtual List<scontimagazzino> scontimagazzino { get; set; } = new List<scontimagazzino>();
        public virtual List<promozioni> promozioni { get; set; } = new List<promozioni>();
        public virtual List<strutturericettive> strutturericettive { get; set; } = new List<strutturericettive>();
        /// <summary>
        /// The movimentimagazzino type is also listed on aziendeappalto.
        /// </summary>
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; } = new List<movimentimagazzino>();
        public virtual List<rapportilavoro730> rapportilavoro730 { get; set; } = new List<rapportilavoro730>();
        public virtual List<tributi> tributi { get; set; } = new List<tributi>();
        public virtual List<deleghe> deleghe { get; set; } = new List<deleghe>();
        public virtual List<uniemenscollaboratori> uniemenscollaboratori { get; set; } = new List<uniemenscollaboratori>();
        public virtual List<datiedililavoratore> datiedililavoratore { get; set; } = new List<datiedililavoratore>();
        public virtual List<frontespizio770> frontespizio770 { get; set; } = new List<frontespizio770>();
        public virtual List<ldtestata770> ldtestata770 { get; set; } = new List<ldtestata770>();
        /// <summary>
        /// The primanota type is listed both here and on aziendeappaltocommessa.
        /// </summary>
        public virtual List<primanota> primanota { get; set; } = new List<primanota>();
        public virtual List<certificazioni> certificazioni { get; set; } = new List<certificazioni>();
        public virtual List<uniemensenpals> uniemensenpals { get; set; } = new List<uniemensenpals>();
        public virtual List<latestata770> latestata770 { get; set; } = new List<latestata770>();
        public virtual List<quadross> quadross { get; set; } = new List<quadross>();
        public virtual List<soggettiestinti> soggettiestinti { get; set; } = new List<soggettiestinti>();
        public virtual List<quadrost> quadrost { get; set; } = new List<quadrost>();
        public virtual List<quadrosv> quadrosv { get; set; } = new List<quadrosv>();
        public virtual List<testatasx> testatasx { get; set; } = new List<testatasx>();
        public virtual List<quadrosy> quadrosy { get; set; } = new List<quadrosy>();
        public virtual List<quadrost2> quadrost2 { get; set; } = new List<quadrost2>();
        public virtual List<liquidazioneiva> liquidazioneiva { get; set; } = new List<liquidazioneiva>();
        public virtual List<gptimbrature> gptimbrature { get; set; } = new List<gptimbrature>();
        public virtual List<aziendeparcellazione> aziendeparcellazione { get; set; } = new List<aziendeparcellazione>();
        public virtual List<movimentiparcellazione> movimentiparcellazione { get; set; } = new List<movimentiparcellazione>();
        /// <summary>
        /// Second list of the same type as the one above, told apart only by the _IdCliente suffix.
        /// </summary>
        public virtual List<movimentiparcellazione> movimentiparcellazione_IdCliente { get; set; } = new List<movimentiparcellazione>();
        public virtual List<parcella> parcella { get; set; } = new List<parcella>();
        /// <summary>
        /// The same pairing holds for parcella: the plain list and the _IdCliente list hold the
        /// same type.
        /// </summary>
        public virtual List<parcella> parcella_IdCliente { get; set; } = new List<parcella>();
        public virtual List<dgparcellazione> dgparcellazione { get; set; } = new List<dgparcellazione>();
        public virtual List<frontespiziocu> frontespiziocu { get; set; } = new List<frontespiziocu>();
        public virtual List<spesometro> spesometro { get; set; } = new List<spesometro>();
        public virtual List<ceebilancio> ceebilancio { get; set; } = new List<ceebilancio>();
        public virtual List<pacchetti> pacchetti { get; set; } = new List<pacchetti>();
        public virtual List<budgetcontabvalori> budgetcontabvalori { get; set; } = new List<budgetcontabvalori>();
        public virtual List<tabellafe> tabellafe { get; set; } = new List<tabellafe>();
        public virtual List<quadrosyesteri> quadrosyesteri { get; set; } = new List<quadrosyesteri>();
        public virtual List<cedolinicommittenti> cedolinicommittenti { get; set; } = new List<cedolinicommittenti>();
        public virtual List<condominiscale> condominiscale { get; set; } = new List<condominiscale>();
        public virtual List<condominitabelle> condominitabelle { get; set; } = new List<condominitabelle>();
        public virtual List<condominiquote> condominiquote { get; set; } = new List<condominiquote>();
        public virtual List<condominipreventivo> condominipreventivo { get; set; } = new List<condominipreventivo>();
        public virtual List<condominimovimenti> condominimovimenti { get; set; } = new List<condominimovimenti>();
        public virtual List<condominiconsuntivo> condominiconsuntivo { get; set; } = new List<condominiconsuntivo>();
    }
}
