using System.Windows;
using System.Windows.Controls;

using Libreria;
using LibreriaMagazzino;
using Sian.VVModel;

namespace Sian
{
    /// <summary>
    /// Logica di interazione per UCSian.xaml
    /// </summary>
    public partial class UCSian : UserControl
    {
        private SianVVM model = null;

        public UCSian()
        {
        }

        /// <summary>
        /// Only this constructor loads the XAML; the parameterless one leaves the control without
        /// bridator content.
        /// </summary>
        public UCSian(SianVVM model) : this()
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;

        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Loaded fires each time the control is put back in the visual tree, so returning here
            // rebuilds the panel and reselects "Azienda".
            model.CreaPannello();
            model.Pannello.BottoneAttivo = "Azienda";
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sian");
        }
    }
}
