/*
 * Holds one charge line as bindable state. Each property stores its value in a private field and
 * then calls the inherited OnPropertyChanged with its own name. Nothing here checks or links the
 * values, except TotalePrezzo, which is worked out from Quantita and Valore when it is read. Links
 * such as IdPrenotazioniComponenti, IdServizi, IdReparto, IdCassa and IdGestionePuntiAddebito are
 * plain ints, most of them nullable, not object references. The type has no constructor, so every
 * field starts at its default until a caller assigns it.
 */
using Controlli.Command;
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace GestionePuntiAddebito.Model
{
    /// <summary>
    /// A single charged line: a service, bridator quantity and unit value, and the order ticket it
    /// belongs to.
    /// </summary>
    public class Addebiti : ZENRELORModel
    {
        /// <summary>
        /// Backing fields, one per property below. Nothing initialises them, so nullable ones start
        /// as null, strings as null, numbers at zero and non-nullable dates at DateTime.MinValue.
        /// </summary>
        private int id; private int? idprenotazionicomponenti; private int? idprenotazioniaddebiti; private int idservizi; private bool? swpiattolibero; private int idreparto; private DateTime? dataaddebito;
        private DateTime dataerogazione; private DateTime? dataoraregistrazione; private string utente; private string buono; private decimal quantita; private decimal valore; private decimal sconto;
        private string identificativomonetica; private string addebito; private int? idcassa; private int? idgestionepuntiaddebito; private int? comanda; private bool? comandaseparazione; private string descrizioneservizio;
        private string descrizioneservizioperstampa; private string codiceivaservizio; private bool? swvenditapeso; private bool? swescludiproduzione; private byte? comandaordine; private string? descrizionevariabile;
        private bool? swmezzeporzioni; private string? gpatipo; private decimal totaleprezzo; private bool swsolofoodgruppomerceologico;
        /// <summary>
        /// Starts as null, so readers must allow for that until a collection is assigned through
        /// ListaAddebitiAnnotazioni.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<Addebitiannotazioni> listaaddebitiannotazioni;
        private decimal scontoevidenziato; private bool? swcomandasegue;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int? IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set
            {
                idprenotazionicomponenti = value;
                OnPropertyChanged("IdPrenotazioniComponenti");
            }
        }
        public int? IdPrenotazioniAddebiti
        {
            get { return idprenotazioniaddebiti; }
            set
            {
                idprenotazioniaddebiti = value;
                OnPropertyChanged("IdPrenotazioniAddebiti");
            }
        }
        public int IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                OnPropertyChanged("IdServizi");
            }
        }
        /// <summary>
        /// Three-state flag that can be null, true or false, so callers testing it need == true or
        /// GetValueOrDefault rather than a plain if.
        /// </summary>
        public bool? swPiattoLibero
        {
            get { return swpiattolibero; }
            set
            {
                swpiattolibero = value;
                OnPropertyChanged("swPiattoLibero");
            }
        }

        public int IdReparto
        {
            get { return idreparto; }
            set
            {
                idreparto = value;
                OnPropertyChanged("IdReparto");
            }
        }
        public DateTime? DataAddebito
        {
            get { return dataaddebito; }
            set
            {
                dataaddebito = value;
                OnPropertyChanged("DataAddebito");
            }
        }
        /// <summary>
        /// Unlike DataAddebito and DataOraRegistrazione, this date is not nullable, so a line that
        /// was never given one reads as DateTime.MinValue.
        /// </summary>
        public DateTime DataErogazione
        {
            get { return dataerogazione; }
            set
            {
                dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }
        public DateTime? DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set
            {
                dataoraregistrazione = value;
                OnPropertyChanged("DataOraRegistrazione");
            }
        }
        /// <summary>
        /// The LunghezzaMax limit is declared metadata only; this setter stores any string, null
        /// included, without trimming or checking its length.
        /// </summary>
        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }
        [LunghezzaMax(10)]
        public string Buono
        {
            get { return buono; }
            set
            {
                buono = value;
                OnPropertyChanged("Buono");
            }
        }
        /// <summary>
        /// Stored as given, with no rounding to the digits named in the attributes. Setting it
        /// notifies only Quantita; a view bound to TotalePrezzo sees the new product on its next
        /// read.
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }
        }
        /// <summary>
        /// Multiplied by Quantita in TotalePrezzo; a zero here makes that total 0.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal Valore
        {
            get { return valore; }
            set
            {
                valore = value;
                OnPropertyChanged("Valore");
            }
        }
        /// <summary>
        /// Kept on the line but not used by TotalePrezzo in this class, unlike Ordinato, where it
        /// is subtracted from the price per unit.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public decimal Sconto
        {
            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
            }
        }
        [LunghezzaMax(20)]
        public string IdentificativoMonetica
        {
            get { return identificativomonetica; }
            set
            {
                identificativomonetica = value;
                OnPropertyChanged("IdentificativoMonetica");
            }
        }
        [LunghezzaMax(1)]
        public string Addebito
        {
            get { return addebito; }
            set
            {
                addebito = value;
                OnPropertyChanged("Addebito");
            }
        }
        public int? IdCassa
        {
            get { return idcassa; }
            set
            {
                idcassa = value;
                OnPropertyChanged("IdCassa");
            }
        }
        public int? IdGestionePuntiAddebito
        {
            get { return idgestionepuntiaddebito; }
            set
            {
                idgestionepuntiaddebito = value;
                OnPropertyChanged("IdGestionePuntiAddebito");
            }
        }
        public int? Comanda
        {
            get { return comanda; }
            set
            {
                comanda = value;
                OnPropertyChanged("Comanda");
            }
        }
        public bool? ComandaSeparazione
        {
            get { return comandaseparazione; }
            set
            {
                comandaseparazione = value;
                OnPropertyChanged("ComandaSeparazione");
            }
        }
        public string DescrizioneServizio
        {
            get { return descrizioneservizio; }
            set
            {
                descrizioneservizio = value;
                OnPropertyChanged("DescrizioneServizio");
            }
        }
        public string DescrizioneServizioPerStampa
        {
            get { return descrizioneservizioperstampa; }
            set
            {
                descrizioneservizioperstampa = value;
                OnPropertyChanged("DescrizioneServizioPerStampa");
            }
        }
        public string CodiceIvaServizio
        {
            get { return codiceivaservizio; }
            set
            {
                codiceivaservizio = value;
                OnPropertyChanged("CodiceIvaServizio");
            }
        }
        public bool? swVenditaPeso
        {
            get { return swvenditapeso; }
            set
            {
                swvenditapeso = value;
                OnPropertyChanged("swVenditaPeso");
            }
        }
        public bool? swEscludiProduzione
        {
            get { return swescludiproduzione; }
            set
            {
                swescludiproduzione = value;
                OnPropertyChanged("swEscludiProduzione");
            }
        }
        /// <summary>
        /// A byte? holds 0 to 255 or null; assigning a larger int needs an explicit cast, which
        /// wraps in an unchecked context or throws in a checked one.
        /// </summary>
        public byte? ComandaOrdine
        {
            get { return comandaordine; }
            set
            {
                comandaordine = value;
                OnPropertyChanged("ComandaOrdine");
            }
        }
        public string? DescrizioneVariabile
        {
            get { return descrizionevariabile; }
            set
            {
                descrizionevariabile = value;
                OnPropertyChanged("DescrizioneVariabile");
            }
        }
        public bool? swMezzePorzioni
        {
            get { return swmezzeporzioni; }
            set
            {
                swmezzeporzioni = value;
                OnPropertyChanged("swMezzePorzioni");
            }
        }
        public string? GPATipo
        {
            get { return gpatipo; }
            set
            {
                gpatipo = value;
                OnPropertyChanged("GPATipo");
            }
        }
        /// <summary>
        /// Computed on every read. The getter fills the backing field with Quantita * Valore only
        /// when IsNullOrZero is false for both, so a value assigned through the setter is replaced
        /// on the next read, and the setter's visible effect is the notification. Example: Quantita
        /// 2.5 and Valore 4.00 give 10.000; Quantita 0 or Valore 0 gives 0 without multiplying.
        /// </summary>
        public decimal TotalePrezzo
        {
            get
            {
                // Reset first, so a stale value from an earlier read or from the setter does not
                // survive when either operand is zero.
                totaleprezzo = 0;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(this.Quantita) && !Libreria.FunzioniNumeriche.IsNullOrZero(this.Valore))
                    totaleprezzo = this.Quantita * this.Valore;
                return totaleprezzo;
            }
            set
            {
                totaleprezzo = value;
                OnPropertyChanged("TotalePrezzo");
            }
        }
        /// <summary>
        /// Plain bool, false by default, with the same name as the flag on ServiziReparti; nothing
        /// in this class copies it across.
        /// </summary>
        public bool swSoloFoodGruppoMerceologico
        {
            get { return swsolofoodgruppomerceologico; }
            set
            {
                swsolofoodgruppomerceologico = value;
                OnPropertyChanged("swSoloFoodGruppoMerceologico");
            }
        }
        /// <summary>
        /// Replacing the collection notifies, but adding or removing items does not go through this
        /// setter, so listeners must watch the ObservableCollection's own change events.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Addebitiannotazioni> ListaAddebitiAnnotazioni
        {
            get { return listaaddebitiannotazioni; }
            set
            {
                listaaddebitiannotazioni = value;
                OnPropertyChanged("ListaAddebitiAnnotazioni");
            }
        }

        /// <summary>
        /// Separate from Sconto and also not used in TotalePrezzo.
        /// </summary>
        public decimal ScontoEvidenziato
        {
            get { return scontoevidenziato; }
            set
            {
                scontoevidenziato = value;
                OnPropertyChanged("ScontoEvidenziato");
            }
        }
        public bool? swComandaSegue
        {
            get { return swcomandasegue; }
            set
            {
                swcomandasegue = value;
                OnPropertyChanged("swComandaSegue");
            }
        }
    }
}
