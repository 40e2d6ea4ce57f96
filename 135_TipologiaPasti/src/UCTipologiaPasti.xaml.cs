/*
 * Editor control for one meal type, bound to the shared view model passed in; on load it puts
 * keyboard focus on the description box.
 */
using System.Windows;
using System.Windows.Controls;

using Controlli;

using TipologiaPasti.VVModel;

namespace TipologiaPasti
{
    public partial class UCTipologiaPasti : UserControl
    {
        private TipologiaPastiVVM model = null;

        public UCTipologiaPasti()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The parameterless constructor leaves DataContext unset; this one shares the view model
        /// with the list control.
        /// </summary>
        public UCTipologiaPasti(TipologiaPastiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }
    }
}
