/*
 * Code-behind for a Variazioni edit view bound to a UniemensVVM. When loaded, it sets the starting
 * focus and, for a nonzero record Id, locks the Annomese field.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensVariazioni.xaml
    /// </summary>
    public partial class UCUniemensVariazioni : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensVariazioni()
        {
            InitializeComponent();
        }

        public UCUniemensVariazioni(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to Annomese first, so with Id 0 the user starts there.
            txtAnnomese.Focus();
            // With any nonzero Id, Annomese is disabled and focus moves to Matricola, because a
            // disabled box cannot keep focus.
            if (model.UniemensVariazioniCorrente.Id != 0)
            {
                txtAnnomese.IsEnabled = false;
                txtMatricola.Focus();
            }

        }
    }
}
