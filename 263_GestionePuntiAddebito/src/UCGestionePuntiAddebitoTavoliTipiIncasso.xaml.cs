/*
 * Code-behind with no logic of its own: the constructor taking the view model stores it and sets
 * it as DataContext, so all bindings read the shared instance.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliTipiIncasso.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliTipiIncasso : UserControl
    {
        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliTipiIncasso()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Every binding in the XAML resolves against this model instance.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliTipiIncasso(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
