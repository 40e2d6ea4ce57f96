/*
 * Describes a menu with an id, a description, an optional swMenuPrezzoFisso flag, an optional
 * IdRisorsa and a collection of ServiziReparti detail items. Each setter raises a property-change
 * notification.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace GestionePuntiAddebito.Model
{
    public class Menu : ZENRELORModel
    {
        private Int32 id;

        public Int32 Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private String descrizione;

        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// The field starts null. The setter raises MenuDettaglio only when the whole collection is
        /// replaced; adding or removing items is reported solely by the collection's own
        /// CollectionChanged event.
        /// </summary>
        private ObservableCollection<ServiziReparti> menudettaglio;

        public ObservableCollection<ServiziReparti> MenuDettaglio
        {
            get { return menudettaglio; }
            set { menudettaglio = value; OnPropertyChanged("MenuDettaglio"); }
        }

        private Boolean? swmenuprezzofisso;

        public Boolean? swMenuPrezzoFisso
        {
            get { return swmenuprezzofisso; }
            set { swmenuprezzofisso = value; OnPropertyChanged("swMenuPrezzoFisso"); }
        }


        private Int32? idrisorsa;

        public Int32? IdRisorsa
        {
            get { return idrisorsa; }
            set { idrisorsa = value; OnPropertyChanged("IdRisorsa"); }
        }

    }
}
