/*
 * Runs the invoice-data sending screen by passing each button click to the shared view-model,
 * which also serves as the binding DataContext. The exit button closes the page through
 * InfoGlobali using the "InvioDatiFatture" key. CalcoloPeriodo sets the period label and subject
 * type for the year, recomputes the period dates and then reloads the comuni.
 */
using System.Windows;
using System.Windows.Controls;
using InvioDatiFatture.DataAccess;
using InvioDatiFatture.VVModel;
using Libreria;

namespace InvioDatiFatture
{
    public partial class UCInvioDatiFatture : UserControl
    {
        VVModel.InvioDatiFattureVVM model = null;

        public UCInvioDatiFatture()
        {
        }
        /// <summary>
        /// Page1 uses this constructor, so the click handlers and the XAML bindings both work on
        /// the same view-model instance.
        /// </summary>
        public UCInvioDatiFatture(VVModel.InvioDatiFattureVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("InvioDatiFatture");
        }

        private void btnFileTelematico_Click(object sender, RoutedEventArgs e)
        {
            model.Telematico();
        }

        private void btnControllo_Click(object sender, RoutedEventArgs e)
        {
            model.ControlloDati();
        }


        private void btnStampaErrori_Click(object sender, RoutedEventArgs e)
        {
            model.StampaErrori();
        }
        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.Sblocco();
        }
        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.Elenco();
        }
        private void btnAgenziaEntrate_Click(object sender, RoutedEventArgs e)
        {
            model.AgenziaEntrate();
        }

        private void txtAnno_LostFocus(object sender, RoutedEventArgs e)
        {

        }

        private void CalcoloPeriodo(object sender, RoutedEventArgs e)
        {
            // From 2018 on, the period is shown as a month and TipoSoggettoInvio is forced to "F".
            // For example, with AnnoInvio 2017 only the label changes.
            if (model.AnnoInvio >= 2018)
            {
                lblPeriodo.Content = "Mese";
                model.TipoSoggettoInvio = "F";
            }
            else
                lblPeriodo.Content = "Semetre";

            // If the date calculation fails, the trimester goes back to 1 and focus returns to the
            // year box. LeggiComuni still runs in both cases.
            if (!model.CalcoloDateperiodo())
            {
                model.TrimestreInvio = 1;
                txtAnno.Focus();
            }

            model.LeggiComuni();

        }

    }
}
