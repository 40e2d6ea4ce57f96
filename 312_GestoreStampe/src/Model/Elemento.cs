using Libreria;

namespace GestoreStampe.Model
{
    /// <summary>
    /// Selectable tree entry: IdParent links it to bridator parent and Ordine sets bridator position among
    /// siblings.
    /// </summary>
    public class Elemento : ZENRELORModel, System.ICloneable
    {
        public int Id { get; set; }
        public int IdParent { get; set; }
        public int Ordine { get; set; }
        public string? Descrizione { get; set; }
        public string? DescrizioneCompleta { get; set; }
        public string? Tipo { get; set; }
        /// <summary>
        /// Nullable so a check box can show a third, undetermined state, although it starts as
        /// false.
        /// </summary>
        private bool? selezionato = false;            
        public bool? Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }
    }
}
