using System.Windows;
using Controlli;
using ChannelManager.Model;
using Libreria;
using System.Windows.Controls;
using ChannelManager.VVModel;

namespace ChannelManager
{
    /// <summary>
    /// Logica di interazione per UCChannelManager.xaml
    /// </summary>
    public partial class UCChannelManager : UserControl
    {
        ChannelManagerVVM model = null;
        public UCChannelManager()
        {
        }

        /// <summary>
        /// Pass the page's own model so all screens share one state; the parameterless constructor
        /// never calls InitializeComponent and leaves the model null.
        /// </summary>
        public UCChannelManager(ChannelManagerVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
           
        }

        

        /// <summary>
        /// Closes the whole page by bridator registered name rather than popping one screen off the
        /// stack.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            
            InfoGlobali.ChiudiPagina("ChannelManager");
        }
    }
}
