/*
 * Bindable header that owns an ObservableCollection of Vocipagaselezionivoci rows for one
 * IdContratto and validates its required fields through IDataErrorInfo.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace Contratti.Model
{
    public class Vocipagaselezioni : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcontratto;
        private string descrizione;
        private int? idselezione;
        private string tipo;
        private int? mese;
        /// <summary>
        /// Starts null, and nothing here creates the collection, so ListaVoci has to be assigned
        /// before rows are added through it.
        /// </summary>
        private ObservableCollection<Vocipagaselezionivoci> listavoci;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int IdContratto { get { return idcontratto; } set { idcontratto = value; OnPropertyChanged("IdContratto"); } }
        [LunghezzaMax(30)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public int? IdSelezione { get { return idselezione; } set { idselezione = value; OnPropertyChanged("IdSelezione"); } }
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value; OnPropertyChanged("Tipo");

            }
        }
        public int? Mese { get { return mese; } set { mese = value; OnPropertyChanged("Mese"); } }
        /// <summary>
        /// Only replacing the whole collection raises "ListaVoci"; adding or removing rows is
        /// announced by the collection's own CollectionChanged event.
        /// </summary>
        public ObservableCollection<Vocipagaselezionivoci> ListaVoci { get { return listavoci; } set { listavoci = value; OnPropertyChanged("ListaVoci"); } }

        public string Error => null;
        /// <summary>
        /// Resets IsValid to true, then clears it if IdContratto is 0 or Descrizione is null or
        /// empty. Both checks run on every call, so asking for any column refreshes the whole flag.
        /// Only the matching column gets "Campo obbligatorio": with IdContratto 0 and a valid
        /// Descrizione, the "Descrizione" query returns null while IsValid stays false.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string messaggio = "Campo obbligatorio";
                string errore = null;

                if (IdContratto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdContratto")
                        errore = messaggio;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        errore = messaggio;
                }
                return errore;
            }
        }

        /// <summary>
        /// Shallow copy: the clone shares the same ListaVoci collection, so edits to bridator items show
        /// in both objects.
        /// </summary>
        public object Clone()
        {
            return this.MemberwiseClone();
        }

    }
}
