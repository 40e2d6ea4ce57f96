/*
 * Code-behind for the castelletto view, which uses the same kind of view model as the main
 * control. Exit, refresh and bank-combo events each make one call on it, and focus starts on the
 * bank combo when the control is loaded.
 */
using System.Windows;
using System.Windows.Controls;
using EstrazioneEffetti.DataAccess;
using EstrazioneEffetti.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.VVModel;


namespace EstrazioneEffetti
    {
    public partial class UCEstrazioneEffettiCastelletto : UserControl
        {

        #region Variabili Globali Classe

        /// <summary>
        /// Stays null when the parameterless constructor is used, since only the other constructor
        /// assigns it.
        /// </summary>
        private EstrazioneEffettiVVM model = null;

        #endregion


        #region Inizializzazione

        public UCEstrazioneEffettiCastelletto ()
            {

            }


        public UCEstrazioneEffettiCastelletto (EstrazioneEffettiVVM model)
            {
            InitializeComponent ();
            this.model = model;
            this.DataContext = model;
            }

        #endregion


        #region Eventi Tasti

        private void btnEsci_Click (object sender, RoutedEventArgs e)
            {
            // Leaving goes back through the model instead of closing the page.
            model.EsciPageCastelletto ();
            }

        #endregion


        #region Eventi Controlli

        private void UserControl_Loaded (object sender, RoutedEventArgs e)
            {
            this.cmbBanca.Focus ();
            }


        private void btnAggiorna_Click (object sender, RoutedEventArgs e)
            {
            model.AggiornaCastelletto ();
            }


        private void cmbBanca_SelectionChanged (object sender, SelectionChangedEventArgs e)
            {
            // A bank change calls ModificaCastelletto, whereas the refresh button calls
            // AggiornaCastelletto.
            model.ModificaCastelletto ();
            }

        #endregion
        }
    }
