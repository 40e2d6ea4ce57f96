/*
 * Hosts the acquisition screen: the page builds one provider and one view model and places a
 * single UCAcquisizioneANF in its grid. That control takes the view model as its DataContext, and
 * each of its buttons forwards to one view model method.
 */
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;

namespace AcquisizioneANF
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.AcquisizioneANFVVModel? model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.AcquisizioneANFProvider prov = new();
            model = new(prov);
            UCAcquisizioneANF uc = new(model);
            // ListaUC is created with capacity 20 and starts with this control on top.
            model.ListaUC = new(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }

    /// <summary>
    /// Interaction logic for UCAcquisizioneANF.xaml
    /// </summary>
    public partial class UCAcquisizioneANF : UserControl
    {
        private VVModel.AcquisizioneANFVVModel? model = null;

        public UCAcquisizioneANF(VVModel.AcquisizioneANFVVModel model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void Acquisizione_Click(object sender, RoutedEventArgs e)
        {
            var files = Libreria.Varie.SceltaFile("xml");

            // A null file list is ignored by AcquisisciDati.
            model.AcquisisciDati(files);
        }

        private void Acquisizionezip_Click(object sender, RoutedEventArgs e)
        {
            model.AcquisisciDati();
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by its name through the shared library.
            Libreria.InfoGlobali.ChiudiPagina("AcquisizioneANF");
        }

        private void Acquisizionemultipla_Click(object sender, RoutedEventArgs e)
        {
            model.AcquisisciDatiMultipla();
        }

        private void ControlloDuplicati(object sender, RoutedEventArgs e)
        {
            model.ControlloDuplicati();
        }
    }
}
