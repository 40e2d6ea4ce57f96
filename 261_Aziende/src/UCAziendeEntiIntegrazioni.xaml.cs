/*
 * Code-behind for an integrations panel bound to a shared AziendeVVM. It passes the chosen DM code
 * and the chosen integration row into the view model's current-item properties, and its two
 * buttons call RiduzioneEdili and ArretratiFondoResiduale. Every handler uses the model field, so
 * only the constructor that takes a model makes them usable.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Aziende.VVModel;
using Aziende.Model;
using Libreria;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeEntiIntegrazioni.xaml
    /// </summary>
    public partial class UCAziendeEntiIntegrazioni : UserControl
    {

        private AziendeVVM model = null;

        #region COSTRUTTORE

        public UCAziendeEntiIntegrazioni()
        {
            InitializeComponent();
        }

        public UCAziendeEntiIntegrazioni(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // The combo handler is attached only here, so an instance built with the parameterless
            // constructor never updates CodiceDmCorrente.
            cmbCodiciDm.SelectedItemChanged += cmbCodiciDm_SelectedItemChanged;
        }


        #endregion

        #region EVENTI

        private void cmbCodiciDm_SelectedItemChanged(object sender, ElementoEventArgs e)
        {
            
            model.CodiceDmCorrente = e.Elemento as Codicidm;

            // If the element is not a Codicidm or is missing, the `as` cast yields null. A fresh
            // Codicidm with all four request flags set to false is stored instead, so
            // CodiceDmCorrente is never left null after a selection change.
            if (model.CodiceDmCorrente == null)
            {
                model.CodiceDmCorrente = new Codicidm();
                model.CodiceDmCorrente.swFlagRichiesta1 = false;
                model.CodiceDmCorrente.swFlagRichiesta2 = false;
                model.CodiceDmCorrente.swFlagRichiesta3 = false;
                model.CodiceDmCorrente.swFlagRichiesta4 = false;
            }

        }

        #endregion

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

            // A cleared selection leaves IntegrazioneCorrente as it was. Otherwise the value
            // stored is the result of Clone on the selected row, not the row object itself.
            if ((lwintegrazioni.SelectedItem != null))
                model.IntegrazioneCorrente = (lwintegrazioni.SelectedItem as Aziendeentiintegrazioni).Clone() as Aziendeentiintegrazioni;

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.RiduzioneEdili();
        }

        private void btnFondoResiduale_Click(object sender, RoutedEventArgs e)
        {
            model.ArretratiFondoResiduale();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }
    }
}
