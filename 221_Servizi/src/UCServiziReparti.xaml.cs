/*
 * A form for a service's reparto entry. On load it enables fields and places the focus depending
 * on whether the record is new and how many strutture ricettive exist.
 */
using Servizi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{        
    public partial class UCServiziReparti : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziReparti()
        {
            InitializeComponent();
        }
        public UCServiziReparti(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // For a new record the structure combo stays usable only when there is more than one
            // structure to choose from. When editing, both structure and reparto are locked and
            // only the price is meant to change.
            if (model.ServiziRepartiCorrente.Id == 0)
            {   // Nuovo
                if (model.LStruttureRicettive.Count > 1)
                    cboSR.Focus();
                else
                {
                    cboSR.IsEnabled = false;
                    cboReparto.Focus();
                }
            }
            else
            {   // Modifica
                cboSR.IsEnabled = false;
                cboReparto.IsEnabled = false;
                txtPrezzo.Focus();
            }
        }
    }
}
