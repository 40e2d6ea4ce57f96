/*
 * Lets the user pick a PDF and select the employees to send it to, working on the shared
 * RapportiLavoroVVM bound as DataContext. The model constructor clears any earlier document path
 * and description before loading the send list.
 */
using Controlli;
using Microsoft.Win32;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiLavoroInvioDocumenti.xaml
    /// </summary>
    public partial class UCRapportiLavoroInvioDocumenti : UserControl
    {
        RapportiLavoroVVM model;
        public UCRapportiLavoroInvioDocumenti(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.PathDocumentoWeb = null;
            model.DescrizioneDocumentoWeb=null;
            model.CaricaDocumentiInvioWeb();

		}
        /// <summary>
        /// Sets neither model nor DataContext; it only loads the XAML.
        /// </summary>
        public UCRapportiLavoroInvioDocumenti()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Offers only .pdf files. Cancelling the dialog leaves PathDocumentoWeb unchanged.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            OpenFileDialog openFileDialog = new OpenFileDialog();
            openFileDialog.Filter = "pdf|*.pdf";
            if (openFileDialog.ShowDialog() == true)
                model.PathDocumentoWeb = openFileDialog.FileName;
        }

        /// <summary>
        /// Switches the page to UCRapportiLavoro through Libreria.InfoPage.CambiaPage, passing
        /// model.ListaUC and the same model.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.CambiaPage<UCRapportiLavoro>(model.ListaUC, model);
        }

        /// <summary>
        /// Selects every employee in DipendentiInvioDocumenti; Button_Click_3 clears the same flag.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            foreach (var item in model.DipendentiInvioDocumenti)
                item.Selezionato = true;
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            foreach (var item in model.DipendentiInvioDocumenti)
                item.Selezionato = false;
        }
    }
}
