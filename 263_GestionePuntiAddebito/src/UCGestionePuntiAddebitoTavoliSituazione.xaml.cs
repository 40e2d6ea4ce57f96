/*
 * Code-behind with no logic of its own: the overload taking the view model stores it and sets it
 * as DataContext, so the XAML bindings read the shared instance.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliSituazione.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliSituazione : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliSituazione()
        {
            InitializeComponent();
        }
        /// <summary>
        /// All displayed data comes through bindings on this DataContext; nothing here reads the
        /// model.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliSituazione(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

    }
}
