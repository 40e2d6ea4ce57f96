/*
 * Sits between the edit control and SpeseBancarieProvider. It holds the record being edited in
 * ItemCorrente, fills it from the provider, and sends it back on save, raising PropertyChanged so
 * bindings follow each replacement.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using SpeseBancarie.Model;
using SpeseBancarie.DataAccess;
using System.ComponentModel;


namespace SpeseBancarie.VVModel
{
    public class SpeseBancarieVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of user controls for the hosting page. Page1 creates it with capacity 20 and
        /// pushes the edit control as its first entry.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private Dgmagazzino itemcorrente;
        public Dgmagazzino ItemCorrente
        {
            get { return itemcorrente; }
            // Raising the change on set makes bindings switch to the new object returned by each
            // load.
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }

        private SpeseBancarieProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;


        public SpeseBancarieVVM(SpeseBancarieProvider provider)
        {
            this.provider = provider;
        }

        private void AggiornaStato()
        {
            // Re-raises the ItemCorrente notification so bindings read the current object again
            // without replacing it.
            OnPropertyChanged("ItemCorrente");
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public void Aggiorna()
        {
            // ItemCorrente must already be loaded, since the provider reads every field from it. A
            // false result leaves the view model unchanged.
            if (provider.Aggiorna(ItemCorrente) == false)
            {
            }

        }
        internal void GetSpeseBancarieCorrente()
        {
            ItemCorrente = provider.GetSpeseBancarie();
        }





    }
}
