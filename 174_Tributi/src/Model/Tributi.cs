/*
 * Models one tax payment together with its list of Tributiutilizzo offsets, raising
 * OnPropertyChanged after each stored value. Utilizzato is the sum of the offsets' Importo, and
 * Residuo is Importo minus that sum; both are recomputed on every read rather than stored. The
 * string indexer checks the required fields on each call, sets the inherited IsValid flag for the
 * record as a whole and returns a message only for the field asked about.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Libreria;

namespace Tributi.Model
{
    /// <summary>
    /// One tax payment with bridator amount and the offsets drawn against it; IDataErrorInfo gives the
    /// binding one message per required field.
    /// </summary>
    public class Tributi : Libreria.ZENRELORModel, IDataErrorInfo
    {
        #region Proprietà
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        private short idazienda;

        public short IdAzienda { get => idazienda; set { idazienda = value; OnPropertyChanged("IdAzienda"); } }

        private int anno;
        
        [CifreIntere(4)]
        public int Anno { get => anno; set { anno = value; OnPropertyChanged("Anno"); } }

        private int mese;
        
        [CifreIntere(2)]
        public int Mese { get => mese; set { mese = value; OnPropertyChanged("Mese"); } }

        private string tipo;

        [LunghezzaMax(2)]
        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }

        private string codice;

        [LunghezzaMax(4)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }

        private int? ente;
        
        [CifreIntere(1)]
        public int? Ente { get => ente; set { ente = value; OnPropertyChanged("Ente"); } }

        private string sederegione;
        
        [LunghezzaMax(5)]
        public string SedeRegione { get => sederegione; set { sederegione = value; OnPropertyChanged("SedeRegione"); } }

        private string matricola;
        
        [LunghezzaMax(17)]
        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged("Matricola"); } }

        private string periododa;
        
        [LunghezzaMax(8)]
        public string PeriodoDa { get => periododa; set { periododa = value; OnPropertyChanged("PeriodoDa"); } }

        private string periodoa;
        
        [LunghezzaMax(8)]
        public string PeriodoA { get => periodoa; set { periodoa = value; OnPropertyChanged("PeriodoA"); } }

        private string provenienza;
        
        [LunghezzaMax(1)]
        public string Provenienza { get => provenienza; set { provenienza = value; OnPropertyChanged("Provenienza"); } }

        private int? idprovenienza;

        public int? IdProvenienza { get => idprovenienza; set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); } }
        
        private int? numerorata;

        public int? NumeroRata { get => numerorata; set { numerorata = value; OnPropertyChanged("NumeroRata"); } }

        private int? numerorate;

        public int? NumeroRate { get => numerorate; set { numerorate = value; OnPropertyChanged("NumeroRate"); } }

        private decimal importo;
        
        /// <summary>
        /// Besides its own name, the setter raises a change for Residuo, because Residuo is derived
        /// from Importo; without it a bound remaining amount would keep showing the old figure
        /// after the amount is edited.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); OnPropertyChanged("Residuo"); } }

        private string tipoimporto;
        
        [LunghezzaMax(2)]
        public string TipoImporto { get => tipoimporto; set { tipoimporto = value; OnPropertyChanged("TipoImporto"); } }

        private int? numerodelega;

        public int? NumeroDelega { get => numerodelega; set { numerodelega = value; OnPropertyChanged("NumeroDelega"); } }

        private int? numeroimmobili;

        public int? NumeroImmobili { get => numeroimmobili; set { numeroimmobili = value; OnPropertyChanged("NumeroImmobili"); } }

        private bool? swravvedimento;

        public bool? swRavvedimento { get => swravvedimento; set { swravvedimento = value; OnPropertyChanged("swRavvedimento"); } }

        private bool? swimmobilivariati;

        public bool? swImmobiliVariati { get => swimmobilivariati; set { swimmobilivariati = value; OnPropertyChanged("swImmobilivariati"); } }

        private bool? swacconto;

        public bool? swAcconto { get => swacconto; set { swacconto = value; OnPropertyChanged("swAcconto"); } }

        private bool? swsaldo;

        public bool? swSaldo { get => swsaldo; set { swsaldo = value; OnPropertyChanged("swSaldo"); } }

        private decimal? detrazioneabitazione;

        public decimal? DetrazioneAbitazione { get => detrazioneabitazione; set { detrazioneabitazione = value; OnPropertyChanged("DetrazioneAbitazione"); } }

        private decimal? interessi;

        public decimal? Interessi { get => interessi; set { interessi = value; OnPropertyChanged("Interessi"); } }

        private string codicefiscalecommittente;

        public string CodiceFiscaleCommittente { get => codicefiscalecommittente; set { codicefiscalecommittente = value; OnPropertyChanged("CodiceFiscaleCommittente"); } }

        private int? ratecovid;

        public int? RateCovid { get => ratecovid; set { ratecovid = value; OnPropertyChanged("RateCovid"); } }

        private string codiceufficio;

        [LunghezzaMax(3)]
        public string CodiceUfficio { get => codiceufficio; set { codiceufficio = value; OnPropertyChanged("CodiceUfficio"); } }

        private string codiceatto;

        [LunghezzaMax(11)]
        public string CodiceAtto { get => codiceatto; set { codiceatto = value; OnPropertyChanged("CodiceAtto"); } }

        public string Error => null;

        /// <summary>
        /// Binding asks this indexer once per column. The required fields are IdAzienda, Anno,
        /// Tipo, Codice, Provenienza, Importo and TipoImporto; Mese, Ente, the period fields and
        /// every other column always get null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and every check below runs whatever column is asked, so
                // after any call it reflects the whole record, not just columnName. For example,
                // with Anno at 0, asking for "Tipo" on a filled Tipo returns null yet leaves
                // IsValid false.
                IsValid = true;
                string error = "Campo obbligatorio";

                string result = null;

                if (IdAzienda == 0) { IsValid = false; if (columnName == "IdAzienda") { result = error; } }
                if (Anno == 0) { IsValid = false; if (columnName == "Anno") { result = error; } }
                // IsNullOrEmpty treats null and an empty string alike, but a string of spaces
                // passes.
                if (string.IsNullOrEmpty(this.Tipo)) { IsValid = false; if (columnName == "Tipo") { result = error; } }
                if (string.IsNullOrEmpty(this.Codice)) { IsValid = false; if (columnName == "Codice") { result = error; } }


                if (string.IsNullOrEmpty(this.Provenienza)) { IsValid = false; if (columnName == "Provenienza") { result = error; } }



                // Only an exact zero fails; a negative amount passes this check.
                if ((Importo == 0)) { IsValid = false; if (columnName == "Importo") { result = error; } }
                if (string.IsNullOrEmpty(this.TipoImporto)) { IsValid = false; if (columnName == "TipoImporto") { result = error; } }

                return result;
            }
        }

        private ObservableCollection<Tributiutilizzo> utilizzi;

        /// <summary>
        /// Replacing the collection notifies only Utilizzi. Utilizzato and Residuo change with it
        /// but raise no notification of their own, and neither do edits to the items inside it.
        /// </summary>
        public ObservableCollection<Tributiutilizzo> Utilizzi { get => utilizzi; set { utilizzi = value; OnPropertyChanged("Utilizzi"); } }

        private decimal utilizzato;

        public decimal Utilizzato
        {
            get
            {
                // A null collection counts as nothing used, so Utilizzato is 0 and Residuo equals
                // Importo.
                if (Utilizzi == null)
                    return 0;
                // Sums the Importo of every offset on each read; offsets of 300 and 250 give 550.
                return Utilizzi.Select(s => s.Importo).Sum();
            }
            set
            {
                // The getter never reads this stored value, so assigning Utilizzato does not
                // change what it returns.
                utilizzato = value;
            }
        }

        private decimal residuo;

        public decimal Residuo
        {
            get
            {
                // Remaining amount, for example 1000 − 550 = 450; it turns negative when the
                // offsets exceed Importo. Assigning Residuo only sets the residuo field, which
                // this getter ignores.
                return Importo - Utilizzato;
            }
            set
            {
                residuo = value;
            }
        }

        private string riferimentotributo;

        public string RiferimentoTributo { get => riferimentotributo; set { riferimentotributo = value; OnPropertyChanged("RiferimentoTributo"); } }
        /// <summary>
        /// These two auto-properties raise no change notification, and neither does Selezione
        /// below.
        /// </summary>
        public short CodiceAzienda { get; set; }
        public string RagionprineVane { get; set; }
        #endregion

        #region Aggiuntivi
        public bool Selezione { get; set; }

        /// <summary>
        /// True only when Provenienza is exactly the upper-case string "M"; null or any other value
        /// gives false.
        /// </summary>
        public bool swManuale { get { return Provenienza == "M"; } }

        #endregion

    }
}
