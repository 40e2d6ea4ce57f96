/*
 * Code-behind for a user control that makes the passed view model its DataContext and, once
 * loaded, moves keyboard focus to the txtScelta box so typing can start at once.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliInfo.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliInfo : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliInfo()
        {
            InitializeComponent();
        }
        /// <summary>
        /// The parameterless constructor sets no DataContext, so its bindings stay empty until a
        /// caller supplies one.
        /// </summary>
        public UCGestionePuntiAddebitoTavoliInfo(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Focus is set on Loaded, not in the constructor, because an element must be in the visual
        /// tree before it can take focus.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtScelta.Focus();
        }
    }
}
