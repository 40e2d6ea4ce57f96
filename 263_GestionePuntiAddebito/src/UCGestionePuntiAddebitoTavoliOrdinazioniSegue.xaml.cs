/*
 * Code-behind with no logic of its own: the overload taking the view model stores it and sets it
 * as DataContext, so all XAML bindings read that shared instance.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliOrdinazioniSegue.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliOrdinazioniSegue : UserControl
    {
        private VVModel.GestionePuntiAddebitoVVM model = null;
        /// <summary>
        /// Leaves model null and DataContext unset; bindings stay empty until one is assigned.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliOrdinazioniSegue()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoTavoliOrdinazioniSegue(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
