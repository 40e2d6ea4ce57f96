/*
 * Holds a VAT code master record: a code, a description, a rate and a long set of flags and small
 * coded values, where each setter raises a change notification for bound views. Unlike the other
 * models shown, it does not implement IDataErrorInfo, so no field is checked as required and
 * values are kept exactly as set. Cassaiva can point to an instance through its Codiva property.
 */
using Libreria;

namespace CarteAddebito.Model
{
    public class Codiciiva : ZENRELORModel
    {
        /// <summary>
        /// Three flags are plain bool and default to false; every other flag and number is
        /// nullable, so null marks a value not set, distinct from false or 0.
        /// </summary>
        private string codice;
        private string descrizione;
        private decimal? aliquota;
        private string articoloesenzione;
        private decimal? ivaindetraibile;
        private decimal? costoindetraibile;
        private int? numerocontropartita;
        private bool ventilazione;
        private bool calcoloprorata;
        private bool autofatturareversecharge;
        private byte? tipooperazione;
        private bool? tipointrastat;
        private byte? plafondacquisti;
        private byte? plafondvendite;
        private byte? comunicazionedatiivavendite;
        private byte? comunicazionedatiivaacquisti;
        private byte? rimborsocreditotrimestrale;
        private string agenziaviaggi;
        private string beniusati;
        private byte? percentualebeniusati;
        private decimal? agricolturacompensazione;
        private bool? agricolturaivateorica;
        private bool? precaricato;

       
        /// <summary>
        /// This string form matches the CodiceIva strings kept on Cassaiva and Cassadettaglio.
        /// </summary>
        [LunghezzaMax(10)] 
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)] 
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Nullable; nothing in this class computes a tax amount from it, and Cassaiva.Imposta is
        /// stored separately.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Aliquota
        {
            get { return aliquota; }
            set { aliquota = value; OnPropertyChanged("Aliquota"); }
        }

        [LunghezzaMax(25)] 
        public string ArticoloEsenzione
        {
            get { return articoloesenzione; }
            set { articoloesenzione = value; OnPropertyChanged("ArticoloEsenzione"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? IvaIndetraibile
        {
            get { return ivaindetraibile; }
            set { ivaindetraibile = value; OnPropertyChanged("IvaIndetraibile"); }
        }

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? CostoIndetraibile
        {
            get { return costoindetraibile; }
            set { costoindetraibile = value; OnPropertyChanged("CostoIndetraibile"); }
        }

        /// <summary>
        /// Carries CifreIntere(2) but no CifreDecimali, unlike the decimal fields.
        /// </summary>
        [CifreIntere(2)]
        public int? NumeroContropartita
        {
            get { return numerocontropartita; }
            set { numerocontropartita = value; OnPropertyChanged("NumeroContropartita"); }
        }

        /// <summary>
        /// Ventilazione, CalcoloProRata and AutofatturaReverseCharge are non-nullable, so an unset
        /// value cannot be told apart from false.
        /// </summary>
        public bool Ventilazione
        {
            get { return ventilazione; }
            set { ventilazione = value; OnPropertyChanged("Ventilazione"); }
        }

        public bool CalcoloProRata
        {
            get { return calcoloprorata; }
            set { calcoloprorata = value; OnPropertyChanged("CalcoloProRata"); }
        }

        public bool AutofatturaReverseCharge
        {
            get { return autofatturareversecharge; }
            set { autofatturareversecharge = value; OnPropertyChanged("AutofatturaReverseCharge"); }
        }

        /// <summary>
        /// A nullable byte with CifreIntere(1); nothing in this class restricts which values it
        /// accepts.
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoOperazione
        {
            get { return tipooperazione; }
            set { tipooperazione = value; OnPropertyChanged("TipoOperazione"); }
        }

        /// <summary>
        /// Nullable bool with three states: true, false and not set.
        /// </summary>
        public bool? TipoIntrastat
        {
            get { return tipointrastat; }
            set { tipointrastat = value; OnPropertyChanged("TipoIntrastat"); }
        }

        /// <summary>
        /// The remaining byte? members are small coded values where null means not set; no code in
        /// this class interprets them.
        /// </summary>
        public byte? PlafondAcquisti
        {
            get { return plafondacquisti; }
            set { plafondacquisti = value; OnPropertyChanged("PlafondAcquisti"); }
        }

        public byte? PlafondVendite
        {
            get { return plafondvendite; }
            set { plafondvendite = value; OnPropertyChanged("PlafondVendite"); }
        }

        public byte? ComunicazioneDatiIvaVendite
        {
            get { return comunicazionedatiivavendite; }
            set { comunicazionedatiivavendite = value; OnPropertyChanged("ComunicazioneDatiIvaVendite"); }
        }

        public byte? ComunicazioneDatiIvaAcquisti
        {
            get { return comunicazionedatiivaacquisti; }
            set { comunicazionedatiivaacquisti = value; OnPropertyChanged("ComunicazioneDatiIvaAcquisti"); }
        }

        public byte? RimborsoCreditoTrimestrale
        {
            get { return rimborsocreditotrimestrale; }
            set { rimborsocreditotrimestrale = value; OnPropertyChanged("RimborsoCreditoTrimestrale"); }
        }

        /// <summary>
        /// AgenziaViaggi and BeniUsati are one-character strings rather than bools, so any single
        /// character can be stored.
        /// </summary>
        [LunghezzaMax(1)] 
        public string AgenziaViaggi
        {
            get { return agenziaviaggi; }
            set { agenziaviaggi = value; OnPropertyChanged("AgenziaViaggi"); }
        }

        [LunghezzaMax(1)] 
        public string BeniUsati
        {
            get { return beniusati; }
            set { beniusati = value; OnPropertyChanged("BeniUsati"); }
        }

        [CifreIntere(2)]
        public byte? PercentualeBeniUsati
        {
            get { return percentualebeniusati; }
            set { percentualebeniusati = value; OnPropertyChanged("PercentualeBeniUsati"); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? AgricolturaCompensazione
        {
            get { return agricolturacompensazione; }
            set { agricolturacompensazione = value; OnPropertyChanged("AgricolturaCompensazione"); }
        }

        public bool? AgricolturaIvaTeorica
        {
            get { return agricolturaivateorica; }
            set { agricolturaivateorica = value; OnPropertyChanged("AgricolturaIvaTeorica"); }
        }

        public bool? Precaricato
        {
            get { return precaricato; }
            // Stores the value and notifies, like every other setter here; no other property
            // depends on it.
            set
            {
                precaricato = value; OnPropertyChanged("Precaricato");
            }
        }

        /// <summary>
        /// Every field starts at its default: null strings and nullables, false for the three plain
        /// bools.
        /// </summary>
        public Codiciiva()
        {

        }
    }
}
