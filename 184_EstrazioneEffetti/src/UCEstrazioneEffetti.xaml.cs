/*
 * Code-behind for the main extraction control. It keeps the view model it is given and binds it as
 * DataContext. Each button, checkbox and bank-combo event becomes a single call on that model, so
 * loading, totals, printing and navigation all happen there. The exit button instead closes the
 * page through InfoGlobali under the key "EstrazioneEffetti".
 */
using System.Windows;
using System.Windows.Controls;
using EstrazioneEffetti.DataAccess;
using EstrazioneEffetti.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.VVModel;
using Libreria;


namespace EstrazioneEffetti
    {
    public partial class UCEstrazioneEffetti : UserControl
        {

        #region Variabili Globali Classe

        /// <summary>
        /// Set only by the constructor; every handler calls through it without a null check.
        /// </summary>
        private EstrazioneEffettiVVM model = null;

        #endregion


        #region Inizializzazione

        public UCEstrazioneEffetti (EstrazioneEffettiVVM model)
            {
            InitializeComponent ();
            this.model = model;
            // Assigned after InitializeComponent, so the XAML bindings resolve against the same
            // model instance the handlers use.
            this.DataContext = model;
            }

        #endregion


        #region Eventi Tasti

        private void btnEsci_Click (object sender, RoutedEventArgs e)
            {
            // Utile al FrameWork
            InfoGlobali.ChiudiPagina ("EstrazioneEffetti");
            }

        #endregion


        #region Eventi Controlli

        private void UserControl_Loaded (object sender, RoutedEventArgs e)
            {
            this.cmbBanca.Focus ();
            }


        private void CheckBox_Checked (object sender, RoutedEventArgs e)
            {
            // The slip is recalculated on each tick, so bridator totals follow the current selection.
            model.clcDistinta ();
            }

        private void btnVisualizza_Click (object sender, RoutedEventArgs e)
            {
            model.LeggiEffetti ();
            }

        private void btnImporto_Click (object sender, RoutedEventArgs e)
            {
            model.ImportoDistinta ();
            }

        private void btnStampa_Click (object sender, RoutedEventArgs e)
            {
            model.StampaDistinta ();
            }

        private void btnDistinte_Click (object sender, RoutedEventArgs e)
            {
            model.RichiamoDistinte ();
            }


        private void cmbBanca_SelectionChanged (object sender, SelectionChangedEventArgs e)
            {
            // Passes "E", while the slip-list control passes "D" to the same method from its own
            // bank combo.
            model.clcUtilizzoBanca ("E");
            }


        private void btnCastelletto_Click (object sender, RoutedEventArgs e)
            {
            model.VediPageCastelletto ();
            }

        #endregion
        }
    }
