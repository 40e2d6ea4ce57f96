using Libreria;
using Microsoft.Win32;
using System.Windows;
using System.Windows.Controls;
using ServiziParcellazione.VVModel;
using ServiziParcellazione.DataAccess;

namespace ServiziParcellazione
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ServiziParcellazioneVVM model = null;
        /// <summary>
        /// Builds the provider and view model here and hands them to the user control, which takes
        /// the view model as bridator data context.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            ServiziParcellazioneProvider provider = new ServiziParcellazioneProvider();
            model = new ServiziParcellazioneVVM(provider);

            UCServiziParcellazione uc = new UCServiziParcellazione(model);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
