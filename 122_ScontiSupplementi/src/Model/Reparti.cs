/*
 * Bindable department model with an Id and a description. Each setter stores the value and raises
 * OnPropertyChanged with the property's name, which is how bound lists and combo boxes see the
 * change.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;

namespace ScontiSupplementi.Model
{
    public class Reparti : ZENRELORModel
    {
        int id;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

    }
}
