/*
 * Plain data models for resource types and the lookup records they refer to, with change
 * notification raised through the inherited OnPropertyChanged. The main type, Tipologierisorse,
 * also acts as its own validator through IDataErrorInfo: each column query re-checks the three
 * required text fields and updates the shared IsValid flag. Length and digit limits are declared
 * as attributes on the properties rather than checked in code here. TipologierisorseAccorpabili
 * builds on the main type by filling itself from an existing record and adding a selection flag.
 */
using Libreria;
using System;

namespace TipologieRisorse.Model
{
    /// <summary>
    /// Room-type record. Every setter follows the same pattern: store the field, then raise a
    /// notification whose string must match the property name exactly, including the lower-case
    /// "sw" prefix on flags, or bindings will not refresh.
    /// </summary>
    public class Tipologierisorse : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// The notification fires on every assignment, even when the new value equals the old one.
        /// </summary>
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private string tipo;
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }

        private string codice;
        /// <summary>
        /// Only this Codice carries ToUpper; the Codice on Servizi has the length limit alone.
        /// </summary>
        [LunghezzaMax(10)]
        [ToUpper(true)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private short? numeroletti;
        [CifreIntere(2)]
        public short? NumeroLetti { get => numeroletti; set { numeroletti = value; OnPropertyChanged("NumeroLetti"); } }

        private bool? swoverbooking;
        public bool? swOverbooking { get => swoverbooking; set { swoverbooking = value; OnPropertyChanged("swOverbooking"); } }

        private int? idservizi;
        public int? IdServizi { get => idservizi; set { idservizi = value; OnPropertyChanged("IdServizi"); } }

        private int? idctrhotel;
        public int? IdCtrHotel { get => idctrhotel; set { idctrhotel = value; OnPropertyChanged("IdCtrHotel"); } }

        private bool? swstampalibroscarico;
        public bool? swStampaLibroScarico { get => swstampalibroscarico; set { swstampalibroscarico = value; OnPropertyChanged("swStampaLibroScarico"); } }

        /// <summary>
        /// Unlike the other sw flags, this one is non-nullable, so a new record starts at false
        /// rather than null.
        /// </summary>
        private bool swcodicetipo;
        public bool swCodiceTipo { get => swcodicetipo; set { swcodicetipo = value; OnPropertyChanged("swCodiceTipo"); } }

        private bool? swobsoleto;
        public bool? swObsoleto { get => swobsoleto; set { swobsoleto = value; OnPropertyChanged("swObsoleto"); } }

        private string colore;
        public string Colore { get => colore; set { colore = value; OnPropertyChanged("Colore"); } }

        private int? ordine;
        public int? Ordine { get => ordine; set { ordine = value; OnPropertyChanged("Ordine"); } }

        private decimal? percentualevariazioneprezzo;
        public decimal? PercentualeVariazionePrezzo { get => percentualevariazioneprezzo; set { percentualevariazioneprezzo = value; OnPropertyChanged("PercentualeVariazionePrezzo"); } }

        private bool? swprezzobase;
        public bool? swPrezzoBase { get => swprezzobase; set { swprezzobase = value; OnPropertyChanged("swPrezzoBase"); } }

        private short? numerolettimin;
        [CifreIntere(2)]
        public short? NumeroLettiMin { get => numerolettimin; set { numerolettimin = value; OnPropertyChanged("NumeroLettiMin"); } }

        private short? numerolettimax;
        [CifreIntere(2)]
        public short? NumeroLettiMax { get => numerolettimax; set { numerolettimax = value; OnPropertyChanged("NumeroLettiMax"); } }

        private short? alertdisponibilita;
        [CifreIntere(2)]
        public short? AlertDisponibilita { get => alertdisponibilita; set { alertdisponibilita = value; OnPropertyChanged("AlertDisponibilita"); } }

        private string tipoprezzo;
        /// <summary>
        /// Limited to a single character.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoPrezzo { get => tipoprezzo; set { tipoprezzo = value; OnPropertyChanged("TipoPrezzo"); } }

        private decimal? variazioneprezzoadulto;
        /// <summary>
        /// The same integer/decimal digit annotations (3 and 2) are repeated on all five
        /// price-variation properties below.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? VariazionePrezzoAdulto { get => variazioneprezzoadulto; set { variazioneprezzoadulto = value; OnPropertyChanged("VariazionePrezzoAdulto"); } }

        private decimal? variazioneprezzoinfante;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? VariazionePrezzoInfante { get => variazioneprezzoinfante; set { variazioneprezzoinfante = value; OnPropertyChanged("VariazionePrezzoInfante"); } }

        private decimal? variazioneprezzobambino;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? VariazionePrezzoBambino { get => variazioneprezzobambino; set { variazioneprezzobambino = value; OnPropertyChanged("VariazionePrezzoBambino"); } }

        private decimal? variazioneprezzoragazzo;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? VariazionePrezzoRagazzo { get => variazioneprezzoragazzo; set { variazioneprezzoragazzo = value; OnPropertyChanged("VariazionePrezzoRagazzo"); } }

        private decimal? variazioneprezzousosingola;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? VariazionePrezzoUsoSingola { get => variazioneprezzousosingola; set { variazioneprezzousosingola = value; OnPropertyChanged("VariazionePrezzoUsoSingola"); } }

        private bool? swtipologiederivateletti;
        public bool? swTipologieDerivateLetti { get => swtipologiederivateletti; set { swtipologiederivateletti = value; OnPropertyChanged("swTipologieDerivateLetti"); } }

        private string descrizionedettagliata;
        public string DescrizioneDettagliata { get => descrizionedettagliata; set { descrizionedettagliata = value; OnPropertyChanged("DescrizioneDettagliata"); } }

        private bool? swevidenziaplanning;
        public bool? swEvidenziaPlanning { get => swevidenziaplanning; set { swevidenziaplanning = value; OnPropertyChanged("swEvidenziaPlanning"); } }

        private int? idtipologiasostitutiva;
        public int? IdTipologiaSostitutiva { get => idtipologiasostitutiva; set { idtipologiasostitutiva = value; OnPropertyChanged("IdTipologiaSostitutiva"); } }

        /// <summary>
        /// The object-level error is always null, so a binding sees problems only through the
        /// per-column indexer.
        /// </summary>
        public string Error => null;
        /// <summary>
        /// Each lookup re-checks all three required fields, whichever column is asked for, and
        /// returns the message only for that column. For example, with Tipo "A", Codice "" and
        /// Descrizione "X", asking for "Tipo" returns null, yet IsValid is left false because of
        /// Codice.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset first so a record that has just been completed clears the flag. Any
                // missing field below sets it back to false, and the last lookup decides the final
                // value.
                IsValid = true;
                string errMsg = "Campo obbligatorio";
                string result = null;

                // IsNullOrEmpty treats a whitespace-only value as filled, so "  " passes this
                // check.
                if (String.IsNullOrEmpty(Tipo))
                {
                    IsValid = false;
                    // The column name is compared case-sensitively, so it must match the property
                    // name exactly.
                    if (columnName == "Tipo") result = errMsg;
                }
                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice") result = errMsg;
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") result = errMsg;
                }
                return result;
            }
        }
    }

    /// <summary>
    /// Link record pairing a type id with a characteristic id. The characteristic's description is
    /// carried alongside, so it can be shown without a separate lookup.
    /// </summary>
    public class Tipologierisorsecaratteristiche : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private int idtipologiarisorsa;
        public int IdTipologiaRisorsa { get => idtipologiarisorsa; set { idtipologiarisorsa = value; OnPropertyChanged("IdTipologiaRisorsa"); } }

        private int idcaratteristicarisorsa;
        public int IdCaratteristicaRisorsa { get => idcaratteristicarisorsa; set { idcaratteristicarisorsa = value; OnPropertyChanged("IdCaratteristicaRisorsa"); } }

        private string descrcaratteristicarisorsa;
        public string DescrCaratteristicaRisorsa { get => descrcaratteristicarisorsa; set { descrcaratteristicarisorsa = value; OnPropertyChanged("DescrCaratteristicaRisorsa"); } }
    }

    /// <summary>
    /// Lookup record made of just an id and a description.
    /// </summary>
    public class Caratteristicherisorse : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private string descrizione;
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
    }

    /// <summary>
    /// Lookup record with a code and a description. IdServizi on the type is a nullable int, so a
    /// type may have no value set.
    /// </summary>
    public class Servizi : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private string codice;
        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
    }

    /// <summary>
    /// Lookup record. Like IdServizi, IdCtrHotel on the type is nullable, so a type may have no
    /// value set.
    /// </summary>
    public class CTRHotel : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
    }

    /// <summary>
    /// Room type wrapped with a selection flag for pick lists. Bridator values are copied from the given
    /// record at construction, so later edits to the source are not reflected here.
    /// </summary>
    public class TipologierisorseAccorpabili : Tipologierisorse
    {
        /// <summary>
        /// The base constructor runs first, then CopiaProprieta fills this instance from elemento,
        /// with the type arguments naming the source and target classes. Selezionato is set only
        /// after the copy, so every new wrapper starts unselected whatever the copy did.
        /// </summary>
        public TipologierisorseAccorpabili(Tipologierisorse elemento)
        {
            GestioneDB.CopiaProprieta<Tipologierisorse, TipologierisorseAccorpabili>(elemento, this);
            Selezionato = false;
        }

        /// <summary>
        /// This is the only state beyond the copied type fields, and it changes only through its
        /// setter, which raises a notification like the others.
        /// </summary>
        private bool selezionato;
        public bool Selezionato { get => selezionato; set { selezionato = value; OnPropertyChanged("Selezionato"); } }
    }
}
