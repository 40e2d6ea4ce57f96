/*
 * Model with an id, a description, a byte-sized TipoProduzione, an optional parent id, and a
 * selection flag read by ObservableRepartiList.
 */
namespace Servizi.Model
{
    public class Reparti : Libreria.ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private byte tipoproduzione;
        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set { tipoproduzione = value; OnPropertyChanged("TipoProduzione"); }
        }

        /// <summary>
        /// This is a plain auto-property, so changing it calls no OnPropertyChanged.
        /// ObservableRepartiList.ToString reads it to choose which descriptions to join.
        /// </summary>
        public bool IsSelected
        { get; set; }

        private int? idparent;
        public int? IdParent
        {
            get { return idparent; }
            set { idparent = value; OnPropertyChanged("IdParent"); }
        }
    }
}
