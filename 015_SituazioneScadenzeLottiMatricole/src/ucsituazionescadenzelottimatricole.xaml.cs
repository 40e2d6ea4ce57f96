/*
 * Main view of the lot and serial number expiry page. Page1 builds it with the view model that all
 * the views share. Each button or mouse handler forwards to one view-model method, and the
 * movement actions pass the selected ListaMovimenti row. On load it asks
 * Libreria.Varie.controlloattivazionemodulo whether two modules are active today, then hides the
 * Scarico button or strips two columns from the list's GridView depending on the answers.
 */
using Controlli;
using SituazioneScadenzeLottiMatricole.DataAccess;
using SituazioneScadenzeLottiMatricole.Model;
using SituazioneScadenzeLottiMatricole.VVModel;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media.Animation;


namespace SituazioneScadenzeLottiMatricole
{
    ///<summary>
    /// Interaction logic for UCSituazioneScadenzeLottiMatricole.xaml
    ///</summary>
    public partial class UCSituazioneScadenzeLottiMatricole : UserControl
    {
        #region Proprietà
        /// <summary>
        /// Same view-model instance that Page1 created and stores the control stack on; every
        /// handler below calls into it.
        /// </summary>
        private SituazioneScadenzeLottiMatricoleVVM model = null;
        #endregion

        #region Costruttori/Distruttori
        public UCSituazioneScadenzeLottiMatricole(SituazioneScadenzeLottiMatricoleVVM model)
        {
            InitializeComponent();          
            this.model = model;
            // As DataContext, the view model is the source for the XAML bindings; the field above
            // keeps a typed reference to the same instance for the handlers.
            this.DataContext = model;
        }
        #endregion

        #region Eventi/Metodi
        /// <summary>
        /// Closes the whole page by bridator name, unlike the other controls' exit buttons, which leave
        /// through the model.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e) { Libreria.InfoGlobali.ChiudiPagina("SituazioneScadenzeLottiMatricole"); }

        #endregion     

        /// <summary>
        /// Runs when the control is loaded, after the XAML has created btnScarico and the list
        /// columns this method changes.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            #region Se Modifiche Con Scarico è disattivata nascondo la relativa stampa
            bool? modatt = Libreria.Varie.controlloattivazionemodulo(
                      106,
                      DateTime.Today
                  );
            // Only an explicit false hides the button; a null answer leaves it visible, unlike the
            // check below.
            if (modatt == false)
            {
                btnScarico.Visibility = System.Windows.Visibility.Hidden;
            }
            #endregion

            #region Solo se lotto gestione aggiuntiva premente aggiungo l'origine FAO e la madalità di pesca
            modatt = Libreria.Varie.controlloattivazionemodulo(
                      84,
                      DateTime.Today
                  );
            // Here both false and null count as inactive, so the two columns stay only when the
            // answer is true.
            if (modatt != true)
            {
                // The casts require lstLista to be a ListView whose View is a GridView; anything
                // else throws InvalidCastException.
                System.Windows.Controls.ListView visuview = (System.Windows.Controls.ListView)lstLista;
                GridView gridv = (GridView)visuview.View;
                // Columns are matched by their exact header text, so a header renamed in the XAML
                // no longer matches.
                var toDelete = gridv.Columns.FirstOrDefault(x => x.Header.ToString() == "Origine FAO");
                gridv.Columns.Remove(toDelete);

                toDelete = gridv.Columns.FirstOrDefault(x => x.Header.ToString() == "Modalità Pesca");
                gridv.Columns.Remove(toDelete);
            }
            #endregion
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoStampa();
        }
        private void btnEsistenze_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoEsistenze();
        }
        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With no row selected the cast yields null, and that null is passed to the view model
            // as is.
            model.ModificaMovmag((ListaMovimenti)lstLista.SelectedItem);
        }
        private void StampaProduzione(object sender, MouseButtonEventArgs e)
        {
            // Takes mouse button arguments like the double-click handler and passes the same cast
            // of the selected row.
            model.StampaProduzione((ListaMovimenti)lstLista.SelectedItem);
        }
        private void btnControlli_Click(object sender, RoutedEventArgs e)
        {
            model.ControlliLotti();
        }
        private void btnInventario_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoInventario();
        }
        private void btnBlocco_Click(object sender, RoutedEventArgs e)
        {
            model.BloccoEsistenze();
        }
        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.SbloccoEsistenze();
        }
        private void btnRitiro_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoRitiro();
        }
        private void btnScarico_Click(object sender, RoutedEventArgs e)
        {
            model.RichiamoScarico();
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaLotto();
        }
        private void VisualizzaCertificato(object sender, RoutedEventArgs e)
        {
            model.VisualizzaCertificato();
        }
    }
}
