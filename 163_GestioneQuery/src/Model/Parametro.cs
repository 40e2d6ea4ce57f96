/*
 * Holds one named parameter of a saved query; its Descrizione is both the text shown to the user
 * and the SQL parameter name.
 */
using System.Xml.Serialization;

namespace GestioneQuery.Model
{
    public class Parametro : Libreria.ZENRELORModel
    {
        private string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }


        public Parametro()
        {
        }
    }
}
