/*
 * Modal dialog for loading data, bound to the shared model. It preselects the first load type and
 * delegates file picking to the model. It closes with DialogResult true only once PercorsoFile
 * names an existing file.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CodiciF24.VVModel;
using CodiciF24.DataAccess;


namespace CodiciF24
{
    /// <summary>
    /// Logica di interazione per WPFCaricaDati.xaml
    /// </summary>
    public partial class WPFCaricaDati : Window
    {
        CodiciF24VVM model;
        public WPFCaricaDati(CodiciF24VVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // First() throws if ListaTipiCaricamento is empty, so the model must fill that list
            // before the dialog is built.
            this.model.TipoCaricamento = this.model.ListaTipiCaricamento.First();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            // A missing file or null path makes File.Exists return false, and the dialog then
            // simply stays open without a message.
            if (!System.IO.File.Exists(model.PercorsoFile)) return;

            DialogResult = true;
            Close();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            model.SceltaFile();
        }
    }
}
