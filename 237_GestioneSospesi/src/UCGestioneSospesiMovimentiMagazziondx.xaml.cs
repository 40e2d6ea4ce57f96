/*
 * Secondary stock-movement view that only binds the shared model as DataContext; it has no event
 * handlers and does not register itself on the model, so all it shows comes from bindings.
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
    /// Logica di interazione per UCGestioneSospesiMovimentiMagazzinodx.xaml
    /// </summary>
    public partial class UCGestioneSospesiMovimentiMagazzinodx : UserControl
    {
        private GestioneSospesiVVM model = null;
        public UCGestioneSospesiMovimentiMagazzinodx()
        {
        }
        public UCGestioneSospesiMovimentiMagazzinodx(GestioneSospesiVVM model)
		{
			this.InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
		}

    }
}
