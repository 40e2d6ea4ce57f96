/*
 * Bindable department record whose setters raise a change notification under each property's name.
 * The nullable Deposito, Sottoconto, ColonnaPayTV and Sezionale let null mark an absent value
 * apart from zero.
 */
using Libreria;

namespace ChannelManager.Model
{
    /// <summary>
    /// Department record. Unlike bridator neighbours it has no Serializable attribute.
    /// </summary>
    public class Reparti : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private byte tipoproduzione;
        private int? deposito;
        private int? sottoconto;
        /// <summary>
        /// byte? limits the value to 0–255; assigning an int needs an explicit cast, which wraps
        /// silently in an unchecked context (for example, 300 becomes 44).
        /// </summary>
        private byte? colonnapaytv;
        private byte? sezionale;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public byte TipoProduzione { get => tipoproduzione; set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); } }
        public int? Deposito { get => deposito; set { deposito = value; OnPropertyChanged("Deposito"); } }
        public int? Sottoconto { get => sottoconto; set { sottoconto = value; OnPropertyChanged("Sottoconto"); } }
        public byte? ColonnaPayTV { get => colonnapaytv; set { colonnapaytv = value; OnPropertyChanged("ColonnaPayTV"); } }
        public byte? Sezionale { get => sezionale; set { sezionale = value; OnPropertyChanged("Sezionale"); } }
    }
}
