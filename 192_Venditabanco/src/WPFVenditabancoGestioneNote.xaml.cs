using Controlli;
using System.Windows;
using Venditabanco.VVModel;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per WPFVenditabancoGestioneNote.xaml
    /// </summary>
    
    public partial class WPFVenditabancoGestioneNote : Window
    {
        public WPFVenditabancoGestioneNote()
        {
        }
        VenditabancoVVM model = null;
        /// <summary>
        /// The notes window edits the caller's model directly through bridator DataContext.
        /// </summary>
        public WPFVenditabancoGestioneNote(VenditabancoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Closing does nothing beyond closing. Any edits have already reached the model through
        /// the bindings.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {

            this.Close();
        }

    }
}
