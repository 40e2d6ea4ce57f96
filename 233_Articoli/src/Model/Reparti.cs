/*
 * Editable Reparti row with a nullable IdParent, so rows can form a tree in which a null parent
 * marks a root; setters raise OnPropertyChanged and there is no validation.
 */
using Libreria;

namespace Articoli.Model
{
   public class Reparti : ZENRELORModel
    {
       #region Campi

       private int id;
       private string descrizione;
       private byte tipoproduzione;
       private int? idparent;

       #endregion Campi

       #region Proprietà
       public int Id
        {
            get { return id; }
            set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// TipoProduzione is a byte, so it holds 0 to 255 and starts at 0.
        /// </summary>
        public byte TipoProduzione
        {
            get { return tipoproduzione; }
            set
            {
                tipoproduzione = value;
                OnPropertyChanged("TipoProduzione");
            }

        }
      
        /// <summary>
        /// IsSelected is an auto-property and raises no change notice, unlike the other properties.
        /// </summary>
        public bool IsSelected { get; set; }
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");

            }
        }

        #endregion Proprietà
    }
}
