/*
 * Holds one taxonomy link of an account card as a bindable object: each property writes its field
 * and then raises OnPropertyChanged from ZENRELORModel. SchedeContabiliProvider fills these
 * objects from raccorditassonomia rows by property name, sorts them into a card's ListaCEE or
 * ListaNI, and saves or deletes them one at a time.
 */
using Libreria;

namespace SchedeContabili.Model
{
    /// <summary>
    /// Link of an account card to the balance-sheet taxonomy (positive and negative item, for one
    /// fiscal year) or to a notes item (TipoRaccordo "N"), with the decoded texts the lists show.
    /// </summary>
    public class Raccorditassonomia : ZENRELORModel
    {
        /// <summary>
        /// Backing fields for the properties below; setting a field directly raises no change
        /// notification.
        /// </summary>
        private int id;
        private int idtassonomia;
        private string tipo;
        private int? idschedacontabile;
        private int? idtassonomiapositivo;
        private int? idtassonomianegativo;
        private string segnopositivo;
        private string segnonegativo;
        private string tiporaccordo;
        private int? idtassonomiani;
        private string segnoni;
        private int? esercizio;
        private string tassonomia;
        private string positivo;
        private string negativo;
        private string notaintegrativa;

        /// <summary>
        /// The field is written before the notification, so handlers that read the property see the
        /// new value; every set notifies, even when the value is unchanged.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int IdTassonomia { get { return idtassonomia; } set { idtassonomia = value; OnPropertyChanged(nameof(IdTassonomia)); } }
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged(nameof(Tipo)); } }
        /// <summary>
        /// GetSchedecontabili attaches the link to the card whose Id matches, and Cancella deletes
        /// the links by this value.
        /// </summary>
        public int? IdSchedaContabile { get { return idschedacontabile; } set { idschedacontabile = value; OnPropertyChanged(nameof(IdSchedaContabile)); } }
        public int? IdTassonomiaPositivo { get { return idtassonomiapositivo; } set { idtassonomiapositivo = value; OnPropertyChanged(nameof(IdTassonomiaPositivo)); } }
        public int? IdTassonomiaNegativo { get { return idtassonomianegativo; } set { idtassonomianegativo = value; OnPropertyChanged(nameof(IdTassonomiaNegativo)); } }
        public string SegnoPositivo { get { return segnopositivo; } set { segnopositivo = value; OnPropertyChanged(nameof(SegnoPositivo)); } }
        public string SegnoNegativo { get { return segnonegativo; } set { segnonegativo = value; OnPropertyChanged(nameof(SegnoNegativo)); } }
        /// <summary>
        /// GetSchedecontabili puts only "N" in ListaNI; null and any other value go to ListaCEE.
        /// </summary>
        public string TipoRaccordo { get { return tiporaccordo; } set { tiporaccordo = value; OnPropertyChanged(nameof(TipoRaccordo)); } }
        public int? IdTassonomiaNi { get { return idtassonomiani; } set { idtassonomiani = value; OnPropertyChanged(nameof(IdTassonomiaNi)); } }
        public string SegnoNi { get { return segnoni; } set { segnoni = value; OnPropertyChanged(nameof(SegnoNi)); } }
        public int? Esercizio { get { return esercizio; } set { esercizio = value; OnPropertyChanged(nameof(Esercizio)); } }

        // Decoded texts: the taxonomy code, the positive and negative items and the notes item.
        public string Tassonomia { get { return tassonomia; } set { tassonomia = value; OnPropertyChanged(nameof(Tassonomia)); } }
        public string Positivo { get { return positivo; } set { positivo = value; OnPropertyChanged(nameof(Positivo)); } }
        public string Negativo { get { return negativo; } set { negativo = value; OnPropertyChanged(nameof(Negativo)); } }
        public string NotaIntegrativa { get { return notaintegrativa; } set { notaintegrativa = value; OnPropertyChanged(nameof(NotaIntegrativa)); } }
    }
}
