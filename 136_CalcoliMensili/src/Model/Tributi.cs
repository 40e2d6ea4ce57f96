/*
 * Holds one tax line for a company, year and month, with its code, period, NumeroRata and
 * NumeroRate, and amount. It also holds the collection of Tributiutilizzo records describing how
 * that amount is used. Scalar setters store and notify, and the Utilizzi setter notifies twice,
 * while Eccedenza730, Capienza730 and CodiceHash raise nothing. The class does not copy its Id
 * into the IdTributi of the child records, and it recomputes nothing when a child is added.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// Observable tax amount for one company and month. Each property setter raises a change
    /// notification named after the property, so a renamed property must also have bridator string
    /// renamed or bindings stop updating.
    /// </summary>
    public class Tributi : ZENRELORModel
    {
        private int id;
        private short idazienda;
        private int anno;
        private int mese;
        private string tipo;
        private string codice;
        private int? ente;
        private string sederegione;
        private string matricola;
        private string periododa;
        private string periodoa;
        private string provenienza;
        private int? idprovenienza;
        private int? numerorata;
        private int? numerorate;
        private decimal importo;
        private string tipoimporto;
        private int? numerodelega;
        private string codicefiscalecommittente;
        /// <summary>
        /// Starts null, not empty: Utilizzi returns null until a collection is assigned, so check
        /// it before enumerating or adding items.
        /// </summary>
        private ObservableCollection<Tributiutilizzo> utilizzi;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public short IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }
        [CifreIntere(4)]
        public int Anno
        {
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }
        [CifreIntere(4)]
        public int Mese
        {
            get { return mese; }
            set { mese = value; OnPropertyChanged("Mese"); }
        }
        [LunghezzaMax(2)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        [LunghezzaMax(4)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        [CifreIntere(1)]
        public int? Ente
        {
            get { return ente; }
            set { ente = value; OnPropertyChanged("Ente"); }
        }
        [LunghezzaMax(5)]
        public string SedeRegione
        {
            get { return sederegione; }
            set { sederegione = value; OnPropertyChanged("SedeRegione"); }
        }
        [LunghezzaMax(17)]
        public string Matricola
        {
            get { return matricola; }
            set { matricola = value; OnPropertyChanged("Matricola"); }
        }
        /// <summary>
        /// PeriodoDa and PeriodoA are strings, not dates, so nothing here parses them or compares
        /// them; an end earlier than the start is stored as given.
        /// </summary>
        [LunghezzaMax(8)]
        public string PeriodoDa
        {
            get { return periododa; }
            set { periododa = value; OnPropertyChanged("PeriodoDa"); }
        }
        [LunghezzaMax(8)]
        public string PeriodoA
        {
            get { return periodoa; }
            set { periodoa = value; OnPropertyChanged("PeriodoA"); }
        }
        [LunghezzaMax(1)]
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }
        public int? IdProvenienza
        {
            get { return idprovenienza; }
            set { idprovenienza = value; OnPropertyChanged("IdProvenienza"); }
        }
        /// <summary>
        /// Nothing here relates NumeroRata to NumeroRate; any combination is stored, including one
        /// set and the other null.
        /// </summary>
        public int? NumeroRata
        {
            get { return numerorata; }
            set { numerorata = value; OnPropertyChanged("NumeroRata"); }
        }
        public int? NumeroRate
        {
            get { return numerorate; }
            set { numerorate = value; OnPropertyChanged("NumeroRate"); }
        }
        /// <summary>
        /// Importo is non-nullable and starts at 0; the setter checks neither sign nor the digit
        /// attributes.
        /// </summary>
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }
        [LunghezzaMax(2)]
        public string TipoImporto
        {
            get { return tipoimporto; }
            set { tipoimporto = value; OnPropertyChanged("TipoImporto"); }
        }
        public int? NumeroDelega
        {
            get { return numerodelega; }
            set { numerodelega = value; OnPropertyChanged("NumeroDelega"); }
        }
        public string CodiceFiscaleCommittente
        {
            get { return codicefiscalecommittente; }
            set { codicefiscalecommittente = value; OnPropertyChanged("CodiceFiscaleCommittente"); }
        }
        public ObservableCollection<Tributiutilizzo> Utilizzi
        {
            get { return utilizzi; }
            // Assigning a new collection raises "Utilizzi" and then a second notification named
            // "Utilizzo". Adding or removing items in the current collection triggers neither, and
            // is reported only through the collection's own CollectionChanged event.
            set { utilizzi = value; OnPropertyChanged("Utilizzi"); OnPropertyChanged("Utilizzo"); }
        }
        /// <summary>
        /// Eccedenza730 and Capienza730 are auto-properties: they hold values but raise no change
        /// notification, so a bound view keeps showing the old figure after they are set.
        /// </summary>
        public decimal Eccedenza730 { get; set; }
        public decimal Capienza730 { get; set; }
        /// <summary>
        /// Computed from GetHashCode on every read rather than stored, and it raises no
        /// notification of its own.
        /// </summary>
        public int CodiceHash { get { return GetHashCode(); } }
    }
}
