/*
 * Holds one row keyed by IdScadenza and IdIncasso, with document type, date, number, two byte
 * codes and four decimal amounts. Each setter writes its field and then calls OnPropertyChanged
 * with a literal name. Every field is a value type or string, so a fresh instance reports 0 ids,
 * DateTime.MinValue and 0m amounts rather than null.
 */
using System;
using Libreria;

namespace CassaHotel.Model
{
    /// <summary>
    /// Open credit note with bridator amounts. Importo, Utilizzato, Residuo and Utilizzo are independent
    /// stored values. The class neither computes Residuo from the others nor checks that Utilizzo
    /// stays within Residuo, so callers must keep them consistent.
    /// </summary>
    public class SospesiNC : ZENRELORModel
    {
        private int _IdScadenza;
        public int IdScadenza
        {
            get { return _IdScadenza; }
            set { _IdScadenza = value; OnPropertyChanged("IdScadenza"); }
        }
        private int _IdIncasso;
        public int IdIncasso
        {
            get { return _IdIncasso; }
            set { _IdIncasso = value; OnPropertyChanged("IdIncasso"); }
        }
        private string _TipoDocumento;
        public string TipoDocumento
        {
            get { return _TipoDocumento; }
            set { _TipoDocumento = value; OnPropertyChanged("TipoDocumento"); }
        }
        private DateTime _DataDocumento;
        public DateTime DataDocumento
        {
            get { return _DataDocumento; }
            set { _DataDocumento = value; OnPropertyChanged("DataDocumento"); }
        }
        private int _NumeroDocumento;
        public int NumeroDocumento
        {
            get { return _NumeroDocumento; }
            set { _NumeroDocumento = value; OnPropertyChanged("NumeroDocumento"); }
        }
        /// <summary>
        /// Sezionale and NumeroCassa are byte, so only 0 to 255 fit. Assigning an int needs an
        /// explicit cast, and in an unchecked context an int variable holding 256 becomes 0.
        /// </summary>
        private byte _Sezionale;
        public byte Sezionale
        {
            get { return _Sezionale; }
            set { _Sezionale = value; OnPropertyChanged("Sezionale"); }
        }
        private byte _NumeroCassa;
        public byte NumeroCassa
        {
            get { return _NumeroCassa; }
            set { _NumeroCassa = value; OnPropertyChanged("NumeroCassa"); }
        }
        /// <summary>
        /// The amounts are decimal, so sums stay exact in base ten: 0.1m + 0.2m equals 0.3m with no
        /// binary rounding.
        /// </summary>
        private decimal _Importo;
        public decimal Importo
        {
            get { return _Importo; }
            set { _Importo = value; OnPropertyChanged("Importo"); }
        }
        private decimal _Utilizzato;
        public decimal Utilizzato
        {
            get { return _Utilizzato; }
            set { _Utilizzato = value; OnPropertyChanged("Utilizzato"); }
        }
        private decimal _Residuo;
        public decimal Residuo
        {
            get { return _Residuo; }
            set { _Residuo = value; OnPropertyChanged("Residuo"); }
        }
        private decimal _Utilizzo;
        public decimal Utilizzo
        {
            get { return _Utilizzo; }
            set { _Utilizzo = value; OnPropertyChanged("Utilizzo"); }
        }
    }
}
