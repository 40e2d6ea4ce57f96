/*
 * Edit control for a structure entry; on load it registers with the view-model, focuses the code
 * box and sets Precaricato by the same rule as the mastro control.
 */
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;

namespace PianoConti
{
    public partial class UCPianoContiStruttura
    {
        private PianoContiVVM model = null;
        public UCPianoContiStruttura(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Registration happens on Loaded, not in the constructor, so UCPCST is set only once
            // the control has loaded.
            model.UCPCST = this;
            txtCodice.Focus();
            if (model.ItemCorrente == null && model.NuovoItem == false)
                model.Precaricato = false;
            else
            {
                if (model.ItemCorrente.Precaricato == true && Libreria.InfoGlobali.ModalitaDebug == false)
                    model.Precaricato = false;
                else
                    model.Precaricato = true;
            }
        }
    }
}
