/*
 * Edit control for a conto under the current mastro: on load it focuses the code box, sets the
 * view-model's Precaricato flag and copies the mastro's Tipo into the current item.
 */
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;
using PianoConti.Model;
using LibreriaContabilita.Model;

namespace PianoConti
{
    public partial class UCPianoContiConti
    {
        private PianoContiVVM model = null;
        public UCPianoContiConti(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            model.UCPCCO = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
            model.Precaricato = false;
            if (model.ItemCorrente != null)
            {
                // Precaricato ends true only for an item not marked precaricato (null or false) or
                // in debug mode; with no current item it stays false.
                if (model.ItemCorrente.Precaricato == null || model.ItemCorrente.Precaricato == false || Libreria.InfoGlobali.ModalitaDebug == true)
                    model.Precaricato = true;

                model.ItemCorrente.Tipo = model.MastroCorrente.Tipo;
            }

            txtMastro.Content = "Mastro: " + model.MastroCorrente.Codice.ToString() + " " + model.MastroCorrente.Descrizione;
        }

    }
}
