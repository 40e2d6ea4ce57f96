/*
 * Binds the company form to the shared view model and puts focus on the date field each time the
 * control loads.
 */
using System.Windows;
using System.Windows.Controls;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensAzienda : UserControl
    {
        private UniemensVVM model = null;

        /// <summary>
        /// This constructor leaves model null and DataContext unset.
        /// </summary>
        public UCUniemensAzienda()
        {
            InitializeComponent();
        }

        public UCUniemensAzienda(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDataesecutivita.Focus();
        }
    }
}
