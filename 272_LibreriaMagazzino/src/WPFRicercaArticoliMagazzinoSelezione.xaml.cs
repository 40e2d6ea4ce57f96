/*
 * Runs a dialog that builds, saves and reloads named selections of articles. Loading the window
 * fills ListaSelezioni with the saved selections. Choosing one rebuilds ListaArticoli from the
 * dash-separated ids in its Valori, fetching each article by id. Saving turns the list back into
 * that string, then either creates a SELART record under a code the user types or overwrites the
 * chosen record, and reloads the selections.
 */
using Controlli;
using Libreria;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.VVModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LibreriaMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFRicercaArticoliMagazzinoSelezione.xaml
    /// </summary>
    public partial class WPFRicercaArticoliMagazzinoSelezione : Window, INotifyPropertyChanged
    {
        private LibreriaMagazzinoVVM model;
        private ObservableCollection<ArticoliRicerca> listaarticoli;
        private ObservableCollection<Tabellaparametri> listaselezioni;
        private Tabellaparametri tiporicercaselezione;
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Each setter replaces the whole value and raises PropertyChanged, so handlers that assign
        /// a new collection also refresh the bound controls.
        /// </summary>
        public ObservableCollection<ArticoliRicerca> ListaArticoli { get => listaarticoli; set { listaarticoli = value; OnPropertyChanged("ListaArticoli"); } }
        public ObservableCollection<Tabellaparametri> ListaSelezioni { get => listaselezioni; set { listaselezioni = value; OnPropertyChanged("ListaSelezioni"); } }
        public Tabellaparametri TipoRicercaSelezione { get => tiporicercaselezione; set { tiporicercaselezione = value; OnPropertyChanged("TipoRicercaSelezione"); } }

        public WPFRicercaArticoliMagazzinoSelezione()
        {
            InitializeComponent();
            // Setting DataContext to the window itself lets bindings reach ListaArticoli,
            // ListaSelezioni and TipoRicercaSelezione directly.
            this.DataContext = this;
        }

        /// <summary>
        /// This ShowDialog hides Window.ShowDialog and returns ListaArticoli as it stands, whether
        /// OK or Esci closed the window. It returns null if nothing ever assigned the list.
        /// </summary>
        public ObservableCollection<ArticoliRicerca> ShowDialog()
        {
            base.ShowDialog();
            return ListaArticoli;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            // Starting from an empty Tabellaparametri lets the handlers below treat Id 0 as
            // meaning that no saved selection is chosen.
            TipoRicercaSelezione = new Tabellaparametri();
            bmpCancellaRigo.Source = Varie.CaricaImmagine("cancella.ico");
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // DialogResult true marks the OK close, but the ShowDialog above still returns the
            // list either way; the flag is visible only through the window's DialogResult.
            DialogResult = true;
            this.Close();
        }

        private void lstArticoliScelti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstArticoliScelti.SelectedItem == null)
                return;

            ArticoliRicerca art = lstArticoliScelti.SelectedItem as ArticoliRicerca;
            if (art == null) return;
            // Removing from the bound collection updates the list in place; the saved selection
            // changes only when Salva is pressed.
            ListaArticoli.Remove(art);

        }

        private void btnSvuota_Click(object sender, RoutedEventArgs e)
        {
            if (MessageBox.Show("Confermi la canncellazione della selezione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // Assigning a new collection rather than clearing the old one raises PropertyChanged
            // for ListaArticoli. The saved record is untouched.
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
        }

        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));

        }

        private void btnSalva_Click(object sender, RoutedEventArgs e)
        {
            // An empty list is never saved, so Salva cannot empty a stored selection; Cancella
            // Selezione deletes it instead.
            if (ListaArticoli.Count == 0) return;
            Tabellaparametri tipo = new Tabellaparametri();
            // With no saved selection chosen (null or Id 0), a new record is built under a code
            // the user types into an InputBox.
            if (TipoRicercaSelezione == null || TipoRicercaSelezione.Id == 0)
            {
                InputBox input = new InputBox("Codice selezione",TipoTexbox.TestoLibero,20);
                input.ShowDialog();
                // An empty code cancels the save before anything is written.
                if (String.IsNullOrEmpty(input.Valore.ToString())) return;
                // SELART is the TipoTabella given to every new selection saved here.
                tipo.TipoTabella = "SELART";
                tipo.Codice = input.Valore.ToString();
            }
            else
            {
                // Reusing the chosen record keeps bridator Id and Codice. Valori is blanked so the new
                // id string replaces the old one instead of being appended to it.
                GestioneDB.CopiaProprieta<Tabellaparametri, Tabellaparametri>(TipoRicercaSelezione, tipo);
                tipo.Valori = String.Empty;
            }
            // Ids are joined with dashes in list order: articles 12, 7 and 30 give "12-7-30". The
            // empty-string check keeps a dash from leading the string.
            foreach(ArticoliRicerca at in ListaArticoli)
            {
                if (!String.IsNullOrEmpty(tipo.Valori))
                    tipo.Valori += "-";
                tipo.Valori += at.Id.ToString();
            }
            // After storing the record, the selections are reread so that a newly created code
            // appears in cmbSelezioni.
            TabellaParametri.AggiornaTabellaParametri(tipo);
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            // Copying tipo back updates the chosen object in place, so it carries the new Valori;
            // no PropertyChanged is raised for TipoRicercaSelezione by this copy.
            GestioneDB.CopiaProprieta<Tabellaparametri, Tabellaparametri>(tipo, TipoRicercaSelezione);
        }

        private void cmbSelezioni_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // A null selection or Id 0 returns early and leaves the current list as it is.
            if (TipoRicercaSelezione == null || TipoRicercaSelezione.Id == 0) return;
            // "12-7-30" splits into "12", "7" and "30". Convert.ToInt32 throws FormatException on
            // any empty or non-numeric piece, for example when Valori is empty.
            string[] ids = TipoRicercaSelezione.Valori.Split("-");
            // A fresh collection is assigned before filling, so the articles of the previously
            // chosen selection are discarded.
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
            foreach(string codice in ids)
            {
                int id = Convert.ToInt32(codice);
                Articoli art = ArchiviProvider.GetArticolo(id);
                ArticoliRicerca artrc = new ArticoliRicerca();
                // The fetched Articoli is copied into an ArticoliRicerca, the type this list
                // holds.
                GestioneDB.CopiaProprieta<Articoli, ArticoliRicerca>(art, artrc);
                ListaArticoli.Add(artrc);
            }
        }

        private void btnCancellaSelezione_Click(object sender, RoutedEventArgs e)
        {
            // Nothing happens unless a saved selection is chosen.
            if (TipoRicercaSelezione.Id == 0) return;
            if (MessageBox.Show("Confermi la canncellazione della selezione salvata?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // After the delete, the chosen record, the selection list and the article list are all
            // reset, so nothing on screen still refers to the removed selection.
            TabellaParametri.CancellaTabellaParametri(TipoRicercaSelezione);
            TipoRicercaSelezione = new Tabellaparametri();
            ListaSelezioni = TabellaParametri.LeggiSelezioni();
            ListaArticoli = new ObservableCollection<ArticoliRicerca>();
        }
    }
}
