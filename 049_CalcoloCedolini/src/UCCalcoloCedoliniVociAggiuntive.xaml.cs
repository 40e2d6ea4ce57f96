/*
 * Edits the additional body items of the current cedolino by forwarding list double-clicks, button
 * presses and focus changes to the view model. The view model owns the lists, the current item and
 * the enabled state of the edit fields. Loading clears the current item and unloading disables the
 * item commands and fields. After an item is added or opened, focus goes to the first editable
 * amount field. Forced linked items can be deleted from the first list, which also records them as
 * excluded for the cedolino.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using System.Windows.Threading;
using VVModel = CalcoloCedolini.VVModel; 
using Model = CalcoloCedolini.Model; 
using Controlli;
using Presenze;
using GestioneAnagrafica;
using Microsoft.VisualBasic;
using CalcoloCedolini.VVModel;

namespace CalcoloCedolini
{
    public partial class UCCalcoloCedoliniVociAggiuntive : UserControl
    {
        VVModel.CalcoloCedoliniVVM model;

        public UCCalcoloCedoliniVociAggiuntive(VVModel.CalcoloCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.VocecorpoCorrente = null;
            // The worked-days box is focused only for the AgricoliOTD layout, when that panel is
            // visible.
            if (model.AgricoliOTD == Visibility.Visible) txtGiorniLavorati.Focus();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView2.SelectedItem == null) return;
            model.ModificaVocecorpo((Model.Cedolinicorpo)listView2.SelectedItem);
            MettiFocus();
        }

        private void btnAggiungivoce_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiVocecorpo();
            MettiFocus();
        }

        private void MettiFocus()
        {
            // Focus moves only while an item is being edited; the base value is preferred, and the
            // multiplier is the fallback when the base box is disabled.
            if (model.VocecorpoCorrente == null)
                return;
            if (txtDatoBase.IsEnabled)
                txtDatoBase.Focus();
            else
                txtMoltiplicatore.Focus();
        }

        private void btnAggiungicommento_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiCommento();
            txtDescrizione.Focus();
        }

        private void UserControl_Unloaded(object sender, RoutedEventArgs e)
        {
            model.DisabilitaCommandVocicorpo();
            model.DisabilitaCampiVocecorpo();
        }

        private void DopoCodice(object sender, KeyboardFocusChangedEventArgs e)
        {
            ComboRicerca combo = sender as ComboRicerca;
            // Runs when the code combo's keyboard focus changes; with no selection nothing is
            // applied.
            if (combo.SelectedItem == null)
                return;

            Model.Vocipaga voce = combo.SelectedItem as Model.Vocipaga;

            model.DopoCodiceVocecorpo(voce);
        }

        private void MettiFocus(object sender, RoutedEventArgs e)
        {
            txtFocus.IsEnabled = false;
            model.MettiFocusVocecorpo();
        }

        private void txtGiorniLavorati_LostFocus(object sender, RoutedEventArgs e)
        {
            // A null or zero day count skips the recalculation of linked agricultural items.
            if (model.CedolinoCorrente.GiorniLavorati!=null && model.CedolinoCorrente.GiorniLavorati != 0)
                model.CalcolaVociCollegateAgricoli();        
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;
            Model.Cedolinicorpo vocec =(Model.Cedolinicorpo) listView1.SelectedItem;
            // Only forced items may be removed, and only after the user confirms; Yes is the
            // default button.
            if (vocec != null && vocec.swVoceForzata)
            {
                MessageBoxResult result = MessageBox.Show("Confermi la cancellazione della voce?", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes);
                if (result == MessageBoxResult.Yes)
                {
                    model.ListaVocicorpoCollegate.Remove(vocec);
                    // The excluded list is created on first use; each removal adds an entry
                    // pairing the cedolino Id with the item's IdVoce, then the counters are
                    // refreshed.
                    if (model.CedolinoCorrente.ListaVociEscluse == null)
                        model.CedolinoCorrente.ListaVociEscluse = new System.Collections.ObjectModel.ObservableCollection<Model.Cedolinivociescluse>();
                    model.CedolinoCorrente.ListaVociEscluse.Add(new Model.Cedolinivociescluse() { IdCedolini = model.CedolinoCorrente.Id,
                    IdVoce = vocec.IdVoce.Value});
                    model.AggiornaContatori();
                }
            }
        }
    }
}
