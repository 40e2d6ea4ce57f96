/*
 * Edit control for a mastro; on load it sets the view-model's Precaricato flag from the current
 * item, and each selection change in its combo makes the view-model call VisualizzaNatura.
 */
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;

namespace PianoConti
{
    public partial class UCPianoContiMastro
    {
        private PianoContiVVM model = null;
        public UCPianoContiMastro(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            model.UCPCMA = this;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();

            // Precaricato is false with no item and none being created, or for a preloaded item
            // outside debug mode; every other case gives true.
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
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VisualizzaNatura();
        }
    }
}
