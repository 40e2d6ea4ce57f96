/*
 * Firm detail view: it binds the embedded UCAnagrafica to the current firm's Anagrafica and fills
 * its combo boxes from the view-model and RicercaComuneProvider. The two stay in step both ways: a
 * DataContextChanged on UCAnagrafica writes the new Anagrafica back into the firm, and the
 * view-model's CambiaAnagraficaAziendaEvent rebinds UCAnagrafica to the firm's current one.
 * Buttons forward to the view-model, and txtCodice is locked for saved firms.
 */
using System;
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using GestioneAnagrafica.Model;
using Libreria;
using Aziende.VVModel;

namespace Aziende
{
    public partial class UCAziende : UserControl, IComponentConnector
    {
        AziendeVVM model;
        public UCAziende()
        {
            InitializeComponent();
        }

        public UCAziende(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
            UCAnagrafica.DataContext = model.AziendaCorrente.Anagrafica;
            // Subscribed after the first assignment, so that initial binding does not write back;
            // a rebind from the model event does, storing the same Anagrafica again.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;

            UCAnagrafica.CmbSesso.ItemsSource = this.model.LSesso;
            UCAnagrafica.CmbTipoindirizzo.ItemsSource = this.model.LTipiIndirizzi;
            UCAnagrafica.CmbTiposoggetto.ItemsSource = this.model.LTipoSoggetto;

            UCAnagrafica.CmbComuneNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            // Legal and domicile comuni share one list instance from the view-model, while birth
            // places and nationalities come from RicercaComuneProvider.
            UCAnagrafica.CmbComuneLegale.ItemsSource = this.model.ListaComuni;
            UCAnagrafica.CmbComuneDomicilio.ItemsSource = this.model.ListaComuni;
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();

            this.model.CambiaAnagraficaAziendaEvent += model_CambiaAnagraficaAziendaEvent;
        }

        void model_CambiaAnagraficaAziendaEvent(object sender, EventArgs e)
        {
            UCAnagrafica.DataContext = model.AziendaCorrente.Anagrafica;
        }
        
        #region UCAnagrafica_DataContextChanged
        private void UCAnagrafica_DataContextChanged(object sender, DependencyPropertyChangedEventArgs e)
        {
            // A DataContext that is not an Anagrafica makes this cast throw; a null one clears the
            // firm's Anagrafica.
            model.AziendaCorrente.Anagrafica = (Anagrafica)UCAnagrafica.DataContext;
        }
        #endregion
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            // An Id of 0 marks a firm that has not been saved, so bridator code stays editable and
            // takes focus. A saved firm's code is locked until label1 is double-clicked.
            if (model.AziendaCorrente.Id == 0)
            {
                txtCodice.Focus();
                model.StackPanelBoolProperty = false;
            }
            else
            {
                txtCodice.IsEnabled = false;
                model.StackPanelBoolProperty = true;
            }
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            // Flips the flag that Loaded sets to false for a new firm and to true for a saved one.
            model.StackPanelBoolProperty = !model.StackPanelBoolProperty;
        }

        private void btnElenco_Click(object sender, RoutedEventArgs e)
        {
            model.ElencoAziende();

        }

        private void Label1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            txtCodice.IsEnabled = true;
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {

        }
        private void DatiDocumentoClick(object sender, RoutedEventArgs e) {
            model.DatiDocumenti();

        }
    }
}
