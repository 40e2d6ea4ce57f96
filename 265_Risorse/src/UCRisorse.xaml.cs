/*
 * Edit panel for the model's RisorseCorrente, bound through DataContext to the model it shares
 * with the other resource controls. When it loads, it adapts to the record: new or existing, and
 * of type "C" or "R". Double-clicking the code toggles the model's swCambioCodice flag, and the
 * type-change button passes saved records to CambioTipologia.
 */
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;

namespace Risorse
{
    /// <summary>
    /// Interaction logic for UCRisorse.xaml
    /// </summary>
    public partial class UCRisorse : UserControl
    {
        Risorse.VVModel.RisorseVVM model = null;
        public UCRisorse()
        {
            InitializeComponent();
        }

        public UCRisorse(Risorse.VVModel.RisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /*****************E V E N T I **************************/
        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            if (model.RisorseCorrente.TipologieRisorse.Tipo != "C") btnCambioTipologia.Visibility = Visibility.Hidden;

            // Id 0 marks a record that has not been saved yet. Such a record gets focus on the
            // code field with swCambioCodice set to true; an existing record gets false, with
            // focus on the description.
            if (model.RisorseCorrente.Id == 0)
            {
                txtCodice.Focus();
                model.swCambioCodice = true;
            }
            else
            {
                model.swCambioCodice = false;
                txtDescrizione.Focus();
            }

            // Clearing first means a repeated Loaded event cannot add a second nested control.
            gridfiglio.Children.Clear();
            if (model.RisorseCorrente.TipologieRisorse.Tipo == "R")
            {
                UCRisorseRisorse appo = new UCRisorseRisorse(model);
                gridfiglio.Children.Add(appo);
            }

            


        }

        private void txtCodice_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Each double-click flips the state that was set on load.
            model.swCambioCodice = !model.swCambioCodice;
        }

        private void btnCambioTipologia_Click(object sender, RoutedEventArgs e)
        {
            // Unsaved records, with Id 0, are ignored.
            if (model.RisorseCorrente.Id == 0) return;

            model.CambioTipologia();
        }
        #endregion EVENTI



    }
}
