/*
 * Package model holding a description and a list of Pacchettiaddebiti rows, with IDataErrorInfo
 * validation that requires only Descrizione.
 */
namespace Servizi.Model
{
    public class Pacchetti : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private short idaziende;
        public short IdAziende
        {
            get { return idaziende; }
            set { idaziende = value; OnPropertyChanged("IdAziende"); }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }


        private System.Collections.ObjectModel.ObservableCollection<Pacchettiaddebiti> listaaddebiti;
        public System.Collections.ObjectModel.ObservableCollection<Pacchettiaddebiti> ListaAddebiti
        {
            get { return listaaddebiti; }
            set { listaaddebiti = value; OnPropertyChanged("ListaAddebiti"); }
        }


        public Pacchetti() : base() 
        {
            // Starting with an empty list lets code add rows right after construction without a
            // null check.
            ListaAddebiti = new System.Collections.ObjectModel.ObservableCollection<Pacchettiaddebiti>();
        }

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every lookup and cleared when Descrizione is null or empty,
                // whichever column is asked for. The message comes back only for "Descrizione", so
                // asking for "Id" with an empty description returns null yet leaves IsValid false.
                IsValid = true;
                string Msg = "Campo obbligatorio";
                string rit = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") rit = Msg;
                }

                return rit;
            }
        }

        #endregion
    }
}
