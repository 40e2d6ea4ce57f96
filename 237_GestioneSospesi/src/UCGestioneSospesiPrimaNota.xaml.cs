/*
 * User control bound to a shared GestioneSospesiVVM. Its only logic is the exit button, which
 * hands closing to the model's ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using GestioneSospesi.VVModel;

namespace GestioneSospesi
{
    public partial class UCGestioneSospesiPrimaNota : UserControl
    {
        private GestioneSospesiVVM model = null;

        /// <summary>
        /// Skips InitializeComponent and leaves model null, so only the constructor that takes a
        /// model yields a working control.
        /// </summary>
        public UCGestioneSospesiPrimaNota()
        {
        }

        public UCGestioneSospesiPrimaNota(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPagina();
        }
  
    }
}
