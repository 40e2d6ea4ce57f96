/*
 * Records one use of a Tributi amount: the parent key, the portion used, and optional links to a
 * delegation, a source tax line and a source use. Its properties follow the same store-then-notify
 * pattern as the other models, except HashProvenienza, which is an auto-property and raises
 * nothing. The setters perform no lookups, so each Id is just a stored number.
 */
using Libreria;

namespace CalcoliMensili.Model
{
    /// <summary>
    /// One use or offset of a Tributi amount, linked to bridator owner by IdTributi.
    /// </summary>
    public class Tributiutilizzo : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// IdTributi is non-nullable, so a new instance points at 0 until the parent key is
        /// assigned.
        /// </summary>
        private int idtributi;
        private string provenienza;
        private decimal importo;
        private int? iddelega;
        private int? idtributoprovenienza;
        private bool? swmanuale;
        private string note;
        private int? idutilizzoprovenienza;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int IdTributi
        {
            get { return idtributi; }
            set { idtributi = value; OnPropertyChanged("IdTributi"); }
        }
        /// <summary>
        /// Provenienza here is declared with a two-character attribute, while Tributi.Provenienza
        /// is declared with one.
        /// </summary>
        [LunghezzaMax(2)]
        public string Provenienza
        {
            get { return provenienza; }
            set { provenienza = value; OnPropertyChanged("Provenienza"); }
        }
        [CifreIntere(7)]
        [CifreDecimali(2)]
        public decimal Importo
        {
            get { return importo; }
            set { importo = value; OnPropertyChanged("Importo"); }
        }
        public int? IdDelega
        {
            get { return iddelega; }
            set { iddelega = value; OnPropertyChanged("IdDelega"); }
        }
        public int? IdTributoProvenienza 
        {
            get { return idtributoprovenienza; }
            set { idtributoprovenienza = value; OnPropertyChanged("IdTributoProvenienza"); }
        }

        public int? HashProvenienza { get; set; }

        public bool? swManuale
        {
            get { return swmanuale; }
            set { swmanuale = value; OnPropertyChanged("swManuale"); }
        }
        [LunghezzaMax(40)]
        public string Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }
        public int? IdUtilizzoProvenienza
        {
            get { return idutilizzoprovenienza; }
            set { idutilizzoprovenienza = value; OnPropertyChanged("IdUtilizzoProvenienza"); }
        }
    }
}
