/*
 * Edit form for the ServizioCorrente held in the shared ServiziVVM. When it loads, a service with
 * Id 0 only gets focus on its code field. Any other service has its type and code locked, gets a
 * type-specific subform, and shows the button panel with buttons enabled by type. The subform in
 * gridfiglio is rebuilt whenever the type combo loses focus. The remaining handlers pass article
 * loading, translation editing, generated codes and merging to the view model.
 */
using System.Windows.Controls;
using Servizi.VVModel;
using Servizi.Model;
using Libreria;
using Controlli;
using System.Windows;
using System.Windows.Input;

namespace Servizi
{
    /// <summary>
    /// Interaction logic for UCServizi.xaml
    /// </summary>
    public partial class UCServizi : UserControl
    {
        private ServiziVVM model = null;
        public UCServizi()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Gives the view model to both the handlers and the XAML bindings through DataContext.
        /// </summary>
        public UCServizi(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // An Id of 0 is treated as a service that has not been saved yet, so type and code
            // stay editable.
            if (model.ServizioCorrente.Id == 0)
                txtCodice.Focus();
            else
            {
                cmbTipo.IsEnabled = false;
                txtCodice.IsEnabled = false;
                txtDescrizione.Focus();
                VerificaTipoServizio();
                // The panel is built before buttons are enabled on it; AbilitaBottone works on the
                // panel it creates.
                model.CreaPannelloServizi();
                model.Pannello.Visibility = Visibility.Visible;
                // Types "S" and "M" get the Reparti and Annotazioni buttons, and every other type
                // gets only Quote. VerificaTipoServizio uses the same test.
                if (model.ServizioCorrente.htlTipoServizio == "S" || model.ServizioCorrente.htlTipoServizio == "M")
                {
                    model.Pannello.AbilitaBottone("Reparti");
                    model.Pannello.AbilitaBottone("Annotazioni");
                }
                else
                    model.Pannello.AbilitaBottone("Quote");
            }
        }

        private void cmbTipo_LostFocus(object sender, RoutedEventArgs e)
        {
            VerificaTipoServizio();
        }

        private void VerificaTipoServizio()
        {
            // Clearing first leaves exactly one subform in the grid. Any type other than "S" or
            // "M", including null, gets the arrangements subform.
            gridfiglio.Children.Clear();
            if (model.ServizioCorrente.htlTipoServizio == "S" || model.ServizioCorrente.htlTipoServizio == "M")
            {
                UCServiziServizi UC = new UCServiziServizi(model);
                gridfiglio.Children.Add(UC);
            }
            else
            {
                UCServiziArrangiamenti UC = new UCServiziArrangiamenti(model);
                gridfiglio.Children.Add(UC);
            }
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaArticolo();
        }

        private void lstTraduzioni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstTraduzioni.SelectedItem == null) return;
            // The as cast yields null if the selected item is not a Traduzioni.
            model.TraduzioneCorrente = lstTraduzioni.SelectedItem as Traduzioni;
            model.ModificaTraduzioneServizio();
        }

        private void btnGeneraCodice_Click(object sender, RoutedEventArgs e)
        {
            // The dialog is given the product groups and the company code from the view model.
            WPFFormazioneArticolo generaCodice = new WPFFormazioneArticolo(model.ListaGruppiMerceologici, model.CodiceAzienda);
            generaCodice.ShowDialog();
            
            // A null DialogResult (closed without choosing) or false leaves the current code
            // unchanged.
            if (generaCodice.DialogResult == null || generaCodice.DialogResult == false) return;
                model.ServizioCorrente.Codice = generaCodice.Codice;
           

        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.Accorpa();
        }

        private void txtCodice_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Double-clicking re-enables the code box that Loaded disables for existing services.
            txtCodice.IsEnabled = true;
        }
    }
}
