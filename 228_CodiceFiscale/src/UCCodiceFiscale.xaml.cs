/*
 * Code-behind for the codice fiscale form. The constructor takes the shared CodiceFiscaleVVM and
 * makes it the DataContext. Each button handler forwards to one view-model method, except Esci,
 * which closes the page through InfoGlobali.
 */
using CodiceFiscale.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace CodiceFiscale
{
    /// <summary>
    /// Logica di interazione per UCCodiceFiscale.xaml
    /// </summary>
    public partial class UCCodiceFiscale : UserControl
    {
        private CodiceFiscaleVVM model = null;
        public UCCodiceFiscale(CodiceFiscaleVVM model)
        {
            InitializeComponent();
            // Kept so the click handlers can call the view model directly rather than casting
            // DataContext.
            this.model = model;
            // Per il binding le datacontext vanno messe dopo l'intzializecomponent, per poter agganciare i nomi
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CodiceFiscale");
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.Controllo();
        }

        private void btnFormazione_Click(object sender, RoutedEventArgs e)
        {
            model.Formazione();
        }

        private void btnRicercaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaAnagrafica();
        }
    }
}
