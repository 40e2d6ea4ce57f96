/*
 * Binds the CIG week form to the shared view model and on load sets which fields are editable from
 * the current record's Id and Settimana.
 */
using System.Windows;
using System.Windows.Controls;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCIGSettimana : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensCIGSettimana()
        {
            InitializeComponent();
        }

        public UCUniemensCIGSettimana(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Id 0 means a new record, so only focus is set.
            if (model.UniemensCIGCorrente.Id == 0)
            {
                cmbSettimana.Focus();
            }
            else
            {
                // A saved row locks bridator event, week and coverage choices.
                cmbCodiceEvento.IsEnabled = false;
                cmbSettimana.IsEnabled = false;
                cmbTipoCopertura.IsEnabled = false;
                // A nonzero week locks the credit difference box but enables coverage type again,
                // while week 0 leaves coverage locked and the box editable.
                if (model.UniemensCIGCorrente.Settimana != 0)
                {
                    txtDiffAccredito.IsEnabled = false;
                    cmbTipoCopertura.IsEnabled = true;
                }
            }
        }
    }
}
