/*
 * Shows the duplicates loaded by the shared ChannelManagerVVM and lets the user delete them.
 */
using System.Windows;
using Libreria;
using ChannelManager.Model;
using ChannelManager.VVModel;

namespace ChannelManager
{
    /// <summary>
    /// Logica di interazione per UCChannelManagerDuplicati.xaml
    /// </summary>
    public partial class UCChannelManagerDuplicati : System.Windows.Controls.UserControl
    {
        ChannelManagerVVM model = null;
        public UCChannelManagerDuplicati()
        {
            InitializeComponent();
        }

        public UCChannelManagerDuplicati(ChannelManagerVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Returns to the previous screen through the model.
            model.EsciPageSecondaria();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // The list is reloaded right after the delete, so it shows what remains.
            model.CancellaDuplicati();
            model.CaricaDuplicati();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Duplicates are loaded every time the control loads, not in the constructor.
            model.CaricaDuplicati();
        }
    }
}
