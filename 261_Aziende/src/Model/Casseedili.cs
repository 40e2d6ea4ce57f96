/*
 * Bindable Casseedili record that owns an ObservableCollection of Casseediliconticorrenti, each
 * holding a nullable Id and an Iban. Replacing ContiCorrenti raises its property notification.
 * Adding or removing items is reported only through the collection's own CollectionChanged event.
 */
using System.Collections.ObjectModel;
using Libreria;
using GestioneAnagrafica.Model;
namespace Aziende.Model
    {
    /// <summary>
    /// A building-workers' fund and bridator current accounts. ContiCorrenti starts null until it is
    /// assigned.
    /// </summary>
    public class Casseedili:ZENRELORModel
        {
        int id;
        string descrizione;
        ObservableCollection<Casseediliconticorrenti> conticorrenti;
        
        public int Id
            {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
            }

        public string Descrizione
            {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
            }

        public ObservableCollection<Casseediliconticorrenti> ContiCorrenti
            {
            get { return conticorrenti; }
            set { conticorrenti = value; OnPropertyChanged("ContiCorrenti"); }
            }
        }

    public class Casseediliconticorrenti : ZENRELORModel
        {
        /// <summary>
        /// Nullable id, so an account row can exist before it has been given an Id.
        /// </summary>
        int? id;
        string iban;

        public int? Id
            {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
            }

        /// <summary>
        /// Iban is stored as given, with no format or length check.
        /// </summary>
        public string Iban
            {
            get { return iban; }
            set { iban = value; OnPropertyChanged("Iban"); }
            }
        }
}
