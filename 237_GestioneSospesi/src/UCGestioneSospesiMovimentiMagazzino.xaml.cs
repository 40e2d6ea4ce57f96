/*
 * Stock-movement view bound to the shared model as DataContext; unlike the other views it does not
 * register itself on the model, and its only action, the exit button, calls model.ChiudiPagina.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneSospesi.DataAccess;
using GestioneSospesi.VVModel;
using Libreria;
using LibreriaMagazzino;


namespace GestioneSospesi
{
    /// <summary>
    /// Logica di interazione per UCGestioneSospesiMovimentiMagazzino.xaml
    /// </summary>
    public partial class UCGestioneSospesiMovimentiMagazzino : UserControl
    {
        private GestioneSospesiVVM model = null;
        public UCGestioneSospesiMovimentiMagazzino()
        {
        }
        public UCGestioneSospesiMovimentiMagazzino(GestioneSospesiVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
		}

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Same closing call the batch-receipts view uses for its exit button.
            model.ChiudiPagina();
        }
    }
}
