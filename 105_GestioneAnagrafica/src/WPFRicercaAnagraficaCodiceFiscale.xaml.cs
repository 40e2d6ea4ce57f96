/*
 * Modal dialog that resolves a person's registry record from a typed fiscal code. On confirm it
 * validates the code and looks it up through RicercaAnagraficaProvider; when no record is stored,
 * it builds a new one that carries the code. Other buttons cancel or open the full
 * WPFRicercaAnagrafica search instead. The outcome is left in Anagrafica, which the ShowDialog
 * wrapper returns once the modal loop ends, so null means nothing was chosen.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.VVModel;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFRicercaAnagraficaCodiceFiscale.xaml
    /// </summary>
    public partial class WPFRicercaAnagraficaCodiceFiscale : Window
    {
        private ObservableCollection<Model.Anagrafica> anagrafiche;
        public ObservableCollection<Model.Anagrafica> Anagrafiche
        {
            get { return anagrafiche; }
            set
            {
                anagrafiche = value;
                OnPropertyChanged("Anagrafiche");
            }
        }

        private Model.Anagrafica anagrafica;
        public Model.Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        /// <summary>
        /// Starts with an empty handler, so raising the event never meets a null delegate.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged = delegate { };

        public void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        public WPFRicercaAnagraficaCodiceFiscale()
        {
            InitializeComponent();
            WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            txtCodiceFiscale.Focus();
        }
        /// <summary>
        /// Hides Window.ShowDialog: it blocks until the window closes, then returns whatever the
        /// buttons stored in Anagrafica.
        /// </summary>
        public Model.Anagrafica ShowDialog()
        {
            base.ShowDialog();
            return Anagrafica;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            ConfermaAnagrafica();
        }
        void ricercaAnagrafeCompleta()
        {
            var req = new WPFRicercaAnagrafica();
            req.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;

            Anagrafica = req.ShowDialog();
            Close();
        }
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Cancel clears any earlier result so the caller receives null.
            Anagrafica = null;
            Close();
        }
        void ricercaAnagrafe()
        {
            var req = new WPFRicercaAnagrafica();
            req.WindowStartupLocation = System.Windows.WindowStartupLocation.CenterScreen;
            Anagrafica = req.ShowDialog();
            Close();
        }
        /// <summary>
        /// Empty text skips the lookup and leaves Anagrafica as it was. For a valid code a stored
        /// record wins. Otherwise a fresh record gets the typed code and, only when the code has 16
        /// characters, the values RicavaValori derives from it.
        /// </summary>
        void ConfermaAnagrafica()
        {
            if (!string.IsNullOrEmpty(txtCodiceFiscale.Text.ToString()))
            {
                if (Varie.CodiceFiscale.ControlloValidita(txtCodiceFiscale.Text.ToString()))
                {
                    Anagrafica = RicercaAnagraficaProvider.GetAnagrafica(txtCodiceFiscale.Text.ToString());
                    if (Anagrafica == null)
                    {
                        Anagrafica = new Model.Anagrafica();
                        Anagrafica.CodiceFiscale = txtCodiceFiscale.Text.ToString();
                        if (Anagrafica.CodiceFiscale.Length == 16)
                            Varie.CodiceFiscale.RicavaValori(txtCodiceFiscale.Text.ToString(), Anagrafica);
                    }
                }
                else
                {
                    txtCodiceFiscale.Focus();
                }

            }
            Close();

        }

        /// <summary>
        /// Opens the full search and writes the result to the backing field, so no Anagrafica
        /// change notification is raised. When that search returns nothing, this window stays open.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            var req = new WPFRicercaAnagrafica();
            anagrafica = req.ShowDialog();
            if (anagrafica != null)
                Close();

        }
    }
}
