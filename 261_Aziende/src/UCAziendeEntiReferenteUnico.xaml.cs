/*
 * Code-behind for the single-contact panel, with the constructor's model as DataContext. A list
 * selection is handed to the view model as its current contact.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Aziende.VVModel;
using Aziende.Model;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeEntiReferenteUnico.xaml
    /// </summary>
    public partial class UCAziendeEntiReferenteUnico : UserControl
    {

        private AziendeVVM model = null;

        #region COSTRUTTORE

        public UCAziendeEntiReferenteUnico()
        {
            InitializeComponent();
        }

        public UCAziendeEntiReferenteUnico(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            
        }


        #endregion

        #region EVENTI


        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {

            // A cleared selection leaves the current contact unchanged. Otherwise the result of
            // Clone on the selected row is stored, not the row object itself.
            if ((lwaziendeentireferenteunico.SelectedItem != null))
                model.AziendeEntiReferenteUnicoCorrente = (lwaziendeentireferenteunico.SelectedItem as Aziendeentireferenteunico).Clone() as Aziendeentireferenteunico;
        }




        #endregion

    }
}
