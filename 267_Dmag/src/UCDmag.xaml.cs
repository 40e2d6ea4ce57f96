using Dmag.Model;
using Dmag.VVModel;
using System.Windows.Controls;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per UCDmag.xaml
    /// </summary>
    public partial class UCDmag : UserControl
    {
        DmagVVM model = null;

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDmag()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDmag(DmagVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // This runs every time the control enters the visual tree, so the selections are
            // reloaded each time. Only the constructor that takes a model sets the model this call
            // uses.
            model.CaricaSelezioniAnagrafiche();
        }
    }
}
