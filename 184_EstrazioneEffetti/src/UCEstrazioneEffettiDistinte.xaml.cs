/*
 * Code-behind for the slip-list view, built on the same view model as the main control. The view
 * button loads the slips, and a double click or a right-button release hands the selected list row
 * to the model. A bank change recalculates bank usage with code "D".
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using EstrazioneEffetti.DataAccess;
using EstrazioneEffetti.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.VVModel;


namespace EstrazioneEffetti
    {
    public partial class UCEstrazioneEffettiDistinte : UserControl
        {

        #region Variabili Globali Classe

        /// <summary>
        /// Assigned only by the constructor that takes a model; the handlers call it without a
        /// check.
        /// </summary>
        private EstrazioneEffettiVVM model = null;

        #endregion


        #region Inizializzazione

        public UCEstrazioneEffettiDistinte ()
            {

            }


        public UCEstrazioneEffettiDistinte (EstrazioneEffettiVVM model)
            {
            InitializeComponent ();
            this.model = model;
            this.DataContext = model;
            }

        #endregion


        #region Eventi Tasti

        private void btnEsci_Click (object sender, RoutedEventArgs e)
            {
            model.EsciPageGestione ();
            }

        #endregion


        #region Eventi Controlli

        private void UserControl_Loaded (object sender, RoutedEventArgs e)
            {
            this.cmbBanca.Focus ();
            }


        private void btnVisualizza_Click (object sender, RoutedEventArgs e)
            {
            model.LeggiDistinte ();
            }


        private void lstDistinte_MouseDoubleClick (object sender, MouseButtonEventArgs e)
            {
            // SelectedItem is passed as is, so it is null when no row is selected; the model
            // receives it as object.
            model.ModificaDistinta (this.lstDistinte.SelectedItem);
            }


        private void cmbBanca_SelectionChanged (object sender, SelectionChangedEventArgs e)
            {
            model.clcUtilizzoBanca ("D");
            }


        private void lstDistinte_MouseRightButtonUp (object sender, MouseButtonEventArgs e)
            {
            // A right-button release sends the same selected item to DistintaFittizia instead.
            model.DistintaFittizia (this.lstDistinte.SelectedItem);
            }

        #endregion
        }
    }
