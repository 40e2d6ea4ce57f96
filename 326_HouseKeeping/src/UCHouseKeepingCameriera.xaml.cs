/*
 * Editor for the personal data of model.CamerieraCorrente. The embedded UCAnagrafica control is
 * bound to that record's Anagrafica, and its combo boxes are filled from lookup providers. The
 * Aggiorna, Cancella and Esci buttons only call the matching model methods, so saving, deleting
 * and navigation happen in HouseKeepingVVM. Only the constructor that takes a model sets the
 * field, so the parameterless one leaves every handler without a model.
 */
using GestioneAnagrafica.DataAccess;
using HouseKeeping.VVModel;
using Libreria.GestioneTabelle;
using System.Windows.Controls;

namespace HouseKeeping

{
    public partial class UCHouseKeepingCameriera : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingCameriera()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Keeps model.CamerieraCorrente.Anagrafica pointing at whatever object UCAnagrafica is
        /// currently bound to, so a replacement made inside that control reaches the model. The
        /// explicit cast throws if the new context is some other type; a null context passes
        /// through as null.
        /// </summary>
        private void UCAnagrafica_DataContextChanged(object sender, System.Windows.DependencyPropertyChangedEventArgs e)
        {
            model.CamerieraCorrente.Anagrafica = (GestioneAnagrafica.Model.Anagrafica)UCAnagrafica.DataContext;
        }

        public UCHouseKeepingCameriera(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;


            UCAnagrafica.DataContext = this.model.CamerieraCorrente.Anagrafica;
            UCAnagrafica.CmbComuniNascita.ItemsSource = RicercaComuneProvider.ListaComuniNascita;
            UCAnagrafica.CmbComuniResidenza.ItemsSource = RicercaComuneProvider.ListaComuni;
            UCAnagrafica.CmbTipiIndirizzi.ItemsSource = GestoreTabelle.GetTabelle(8, ValoreNullo.NO);
            UCAnagrafica.CmbCittadinanza.ItemsSource = RicercaComuneProvider.GetNazioni();

            // The handler is attached after the first DataContext assignment, so it reacts only to
            // later changes made by the control itself.
            UCAnagrafica.DataContextChanged += UCAnagrafica_DataContextChanged;

            UCAnagrafica.CmbSesso.ItemsSource = this.model.ListaSesso;
            model.swCPModificabile = false;
        }

        private void btnAggiorna_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.HouseKeepingCameriereAggiorna();
        }

        private void btnCancella_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.HouseKeepingCameriereCancella();
        }

        private void btnEsci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // The Cameriere list is reloaded before leaving, so the list screen reflects any
            // update or delete done here.
            model.HouseKeepingCameriereCarica();
            model.EsciPage();
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Focus goes to the surname box only when the surname is empty, which is the case for
            // a record that has not been filled in yet.
            if (string.IsNullOrEmpty(model.CamerieraCorrente.Anagrafica.Cognome))
                UCAnagrafica.TxtCognome.Focus();
        }
    }
}
