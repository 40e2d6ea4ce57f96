/*
 * Binds a user control to the shared GestioneSospesiVVM and registers it on the model as UCPX; it
 * has no other logic.
 */
using System.Windows;
using System.Windows.Controls;
using GestioneSospesi.VVModel;

namespace GestioneSospesi
{
    public partial class UCGestioneSospesiXML : UserControl
    {
        private GestioneSospesiVVM model = null;

        public UCGestioneSospesiXML(GestioneSospesiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCPX = this;

        }

    }

}
