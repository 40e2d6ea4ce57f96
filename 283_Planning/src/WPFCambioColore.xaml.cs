/*
 * Shows a dialog listing the name of each public property of the WPF Brushes class and returns the
 * picked name. The constructor fills ListaColori, preselects the entry whose Descrizione equals
 * the passed name, then binds the window to itself. The string-returning ShowDialog blocks until
 * the window closes and hands back returncolor, which the two button handlers set.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Media;
using Libreria.GestioneTabelle;

namespace Planning
{
    /// <summary>
    /// Interaction logic for WPFCambioColore.xaml
    /// </summary>
    public partial class WPFCambioColore : Window, INotifyPropertyChanged
    {
        #region PROPRIETA'

        private ObservableCollection<Tabelle> listacolori;
        private Tabelle colore;

        /// <summary>
        /// Result handed back by ShowDialog; it stays null unless the confirm button stores a
        /// selection.
        /// </summary>
        private string returncolor;

        #endregion // PROPRIETA'

        #region GETTER AND SETTER

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        public Tabelle Colore
        {
            get { return colore; }
            set
            {
                colore = value;
                OnPropertyChanged("Colore");
            }
        }

        #endregion GETTER AND SETTER

        #region INotifyPropertyChanged Membri di

        /// <summary>
        /// Starts with an empty delegate, so PropertyChanged is never null and the check in
        /// OnPropertyChanged always passes.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        #endregion

        #region COSTRUTTORI

        public WPFCambioColore(string colore)
        {
            WindowStartupLocation = WindowStartupLocation.CenterScreen; ;
            ListaColori = new ObservableCollection<Tabelle>();
            foreach (PropertyInfo color in (typeof(Brushes).GetProperties()))
                ListaColori.Add(new Tabelle { Descrizione = color.Name });

            // Sets the field rather than the property, so no PropertyChanged is raised. This
            // happens before InitializeComponent and DataContext, so the first binding already
            // sees the preselection. If no name matches, or the argument is null, Colore stays
            // null.
            this.colore = ListaColori.FirstOrDefault(x => x.Descrizione == colore);
            InitializeComponent();
            DataContext = this;
        }

        #endregion COSTRUTTORI

        #region METODI

        /// <summary>
        /// Has the same name as Window.ShowDialog. A caller holding the object as a Window calls
        /// the base method and gets no colour name.
        /// </summary>
        public string ShowDialog()
        {
            base.ShowDialog();
            return returncolor;
        }

        #endregion METODI

        #region METODI PRIVATI

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion METODI PRIVATI

        #region BOTTONI

        /// <summary>
        /// Stores the selected name, or null when nothing is selected, and then closes the dialog.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (Colore == null)
                returncolor = null;
            else
                returncolor = Colore.Descrizione;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            returncolor = null;
        }

        #endregion BOTTONI
    }
}
