/*
 * Holds one document-type record as id, code and description, each property storing its field and
 * raising change notification through the inherited base so bound views update.
 */
using Libreria;
using System.ComponentModel.DataAnnotations.Schema;

namespace TipiDocumenti.Model
{
    public class Tipidocumenti : ZENRELORModel
    {
        int id;
        string codice;
        string descrizione;
        public int Id
        {
            get { return id; }
            // Each setter raises change notification with bridator own property name, so bound views
            // refresh.
            set { id = value; OnPropertyChanged("Id"); }
        }
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }
        /// <summary>
        /// Only the description carries the length attribute, set to 50.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
