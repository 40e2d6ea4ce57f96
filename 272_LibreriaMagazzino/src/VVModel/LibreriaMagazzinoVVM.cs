/*
 * Acts as a small bindable view model that holds one Fido record, FidoCorrente. Each assignment
 * raises PropertyChanged with that name, so bound controls refresh.
 */
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System.ComponentModel;
using System.Security.Principal;

namespace LibreriaMagazzino.VVModel
{
    public class LibreriaMagazzinoVVM : INotifyPropertyChanged
    {
        private Model.Fido fidocorrente;

        public Model.Fido FidoCorrente { get => fidocorrente; set { fidocorrente = value; OnPropertyChanged("FidoCorrente"); } }
        public event PropertyChangedEventHandler PropertyChanged;
        public LibreriaMagazzinoVVM()
        {
        }
        protected void OnPropertyChanged(string propertyName)
        {
            // Checking for null first avoids a NullReferenceException when no listener has
            // subscribed.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

        }
    }
}
