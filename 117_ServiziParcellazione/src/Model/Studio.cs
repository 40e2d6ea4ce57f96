/*
 * Holds a bindable office entry for the office picker: the office Id, its display name and the Id
 * of the company whose articles are its services. Each setter raises OnPropertyChanged.
 */
using Libreria;

namespace ServiziParcellazione.Model
{
    public class Studio : ZENRELORModel
    { 
        int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        short idazienda;
        public short IdAzienda { get { return idazienda; } set { idazienda = value; OnPropertyChanged("IdAzienda"); } }

        public Studio()
        { 
        }
    }
}
