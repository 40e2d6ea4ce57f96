using System;
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// One calculation row of an absence event for a period and payslip. It links to the parent
    /// event through IdCedoliniEventi and Evento, and Progressivo orders the periods. Unlike the
    /// event, it does not recompute anything when bridator values change.
    /// </summary>
    public class Cedolinieventicalcoli : ZENRELORModel
    {

        /// <summary>
        /// Id dell'Evento
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// IdCedolinieventi evento
        /// </summary>
        private int idcedolinieventi;
        public int IdCedoliniEventi
        {
            get { return idcedolinieventi; }
            set
            {
                idcedolinieventi = value;
                OnPropertyChanged("IdCedoliniEventi");
            }
        }
        /// <summary>
        /// IdCedolini evento
        /// </summary>
        private int idcedolini;
        public int IdCedolini
        {
            get { return idcedolini; }
            set
            {
                idcedolini = value;
                OnPropertyChanged("IdCedolini");
            }
        }

        /// <summary>
        /// Progressivo periodo riferimento
        /// </summary>
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        /// <summary>
        /// Tipo dell'evento - M: Malattia - I: Infortunio - C: Maternità - A: Altre Indennità
        /// </summary>
        private string tipo;
        /// <summary>
        /// This allows two characters, while the parent event's Tipo allows one. A row can
        /// therefore hold a code that the event would reject.
        /// </summary>
        [LunghezzaMax(2)]
        public string Tipo
        {

            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        /// <summary>
        /// Data Inizio Periodo di riferimento
        /// </summary>
        private Nullable<DateTime> datainizio;
        public Nullable<DateTime> DataInizio
        {

            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        /// <summary>
        /// Data Fine Periodo di riferimento
        /// </summary>
        private Nullable<DateTime> datafine;
        public Nullable<DateTime> DataFine
        {

            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        /// <summary>
        /// Numero dei giorni indennizzati
        /// </summary>
        private Nullable<int> giorniindennizzati;
        public Nullable<int> GiorniIndennizzati
        {

            get { return giorniindennizzati; }
            set
            {
                giorniindennizzati = value;
                OnPropertyChanged("GiorniIndennizzati");
            }
        }

        /// <summary>
        /// Numero dei giorni non indennizzati
        /// Fondamentali per il conguaglio integrativo
        /// </summary>
        private Nullable<int> giorninonindennizzati;
        public Nullable<int> GiorniNonIndennizzati
        {

            get { return giorninonindennizzati; }
            set
            {
                giorninonindennizzati = value;
                OnPropertyChanged("GiorniNonIndennizzati");
            }
        }

        /// <summary>
        /// Importo periodo di riferimento imponibile indennita
        /// </summary>
        private Nullable<decimal> importoindennita;
        /// <summary>
        /// The amounts on a row are limited to three integer digits and two decimals. The parent
        /// event's amounts allow five integer digits.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIndennita
        {

            get { return importoindennita; }
            set
            {
                importoindennita = value;
                OnPropertyChanged("ImportoIndennita");
            }
        }

        /// <summary>
        /// Importo periodo di riferimento Integrazione
        /// </summary>
        private Nullable<decimal> importointegrazione;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoIntegrazione
        {

            get { return importointegrazione; }
            set
            {
                importointegrazione = value;
                OnPropertyChanged("ImportoIntegrazione");
            }
        }

        /// <summary>
        /// Moltiplicatore Periodo di riferimento Integrazione 
        /// </summary>
        private Nullable<decimal> moltiplicatoreintegrazione;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> MoltiplicatoreIntegrazione
        {

            get { return moltiplicatoreintegrazione; }
            set
            {
                moltiplicatoreintegrazione = value;
                OnPropertyChanged("MoltiplicatoreIntegrazione");
            }
        }

        /// <summary>
        /// Importo periodo di riferimento trattenuta del periodo
        /// </summary>
        private Nullable<decimal> importotrattenuto;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> ImportoTrattenuto
        {

            get { return importotrattenuto; }
            set
            {
                importotrattenuto = value;
                OnPropertyChanged("ImportoTrattenuto");
            }
        }

        /// <summary>
        /// Deduzione per assenza dal lavoro
        /// </summary>
        private Nullable<decimal> assenzalavoro;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> AssenzaLavoro
        {

            get { return assenzalavoro; }
            set
            {
                assenzalavoro = value;
                OnPropertyChanged("AssenzaLavoro");
            }
        }
        /// <summary>
        /// Base di calcolo per le contribuzioni da 6 mesi prima all'inizio effettivo della maternità
        /// Inps - Tassabile + Esente
        /// Raggruppamento 07 voci B300 + B301
        /// </summary>
        private Nullable<decimal> maternitadlgs151;
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Nullable<decimal> MaternitaDlgs151
        {
            get { return maternitadlgs151; }
            set
            {
                maternitadlgs151 = value;
                OnPropertyChanged("MaternitaDlgs151");
            }
        }
        /// <summary>
        /// Codice Indennità
        /// </summary>
        private Nullable<int> codiceindennita;
        public Nullable<int> CodiceIndennita
        {
            get { return codiceindennita; }
            set
            {
                codiceindennita = value;
                OnPropertyChanged("CodiceIndennita");
            }
        }
        /// <summary>
        /// Codice Integrazione
        /// </summary>
        private Nullable<int> codiceintegrazione;
        public Nullable<int> CodiceIntegrazione
        {
            get { return codiceintegrazione; }
            set
            {
                codiceintegrazione = value;
                OnPropertyChanged("CodiceIntegrazione");
            }
        }
        /// <summary>
        /// Codice Trattenuta
        /// </summary>
        private Nullable<int> codicetrattenuta;
        public Nullable<int> CodiceTrattenuta
        {
            get { return codicetrattenuta; }
            set
            {
                codicetrattenuta = value;
                OnPropertyChanged("CodiceTrattenuta");
            }
        }
        /// <summary>
        /// Evento Elemento Collegato
        /// </summary>
        public Cedolinieventi Evento { get; set; }

        /// <summary>
        /// Per calcolare le differenze 
        /// </summary>
        private Nullable<Int16> differenzeaccredito;
        public Nullable<Int16> DifferenzeAccredito
        {
            get { return differenzeaccredito; }
            set
            {
                differenzeaccredito = value;
                OnPropertyChanged("DifferenzeAccredito");
            }
        }
    }
}
