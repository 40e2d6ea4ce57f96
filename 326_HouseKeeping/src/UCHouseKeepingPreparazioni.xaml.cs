/*
 * A WPF user control for editing room-preparation notes held in a shared HouseKeepingVVM.
 * Double-clicking a preparation in the first list makes it current and unlocks editing. The second
 * list shows that preparation's linen rows: Aggiungi adds or updates a row, selecting a row loads
 * it back into the inputs, and double-clicking a row removes it. Creating, saving, deleting,
 * merging and leaving are passed to the view model, so this control mostly routes clicks and keeps
 * the in-memory row collection in step.
 */
using Controlli;
using HouseKeeping.Context;
using HouseKeeping.Model;
using HouseKeeping.Repository;
using HouseKeeping.VVModel;
using Libreria;

using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Documenti;
using Main;
using NotoPreNo.Utility;
using NotoPreNo.Model;


using HouseKeeping.Utility;
using NotoPreNo.Interfacce;
using NotoPreNo.VVModel;

namespace HouseKeeping
{
    /// <summary>
    /// Logica di interazione per UCHouseKeepingPreparazioni.xaml
    /// </summary>
    public partial class UCHouseKeepingPreparazioni : UserControl
    {
        /// <summary>
        /// Shared view model; only the constructor that takes it sets this field, and every handler
        /// reads it.
        /// </summary>
        HouseKeepingVVM model = null;

        public UCHouseKeepingPreparazioni()
        {
            InitializeComponent();
        }

        public UCHouseKeepingPreparazioni(HouseKeepingVVM model)
        {
            InitializeComponent();

            this.model = model;
            // Bindings and handlers use the same instance, so values set here in code show up in
            // the bound fields.
            this.DataContext = model;
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.PreparazioneCorrente = listView1.SelectedItem as Annotazioni;
            // This flag gates the row handlers of listView2, and this double-click is the only
            // place in this control that sets it to true.
            model.swModificabile = true;

            txtDescrizione.Focus();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingPreparazioneNuovo();

            // The cursor moves to the description field so the new preparation can be typed in
            // straight away.
            txtDescrizione.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageInterna();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingPreparazioneAggiorna();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingPreparazioneCancella();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Rows can be removed only after a preparation has been opened by double-click.
            if (model.swModificabile == false) return;

            // The default button is No, so pressing Enter cancels.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            Annotazionipreparazionecamere item = listView2.SelectedItem as Annotazionipreparazionecamere;

            if (item != null)
            {
                // The row leaves the in-memory list first; only a row with a non-zero Id was
                // stored, so only such a row is also deleted through the view model.
                model.PreparazioneCorrente.AnnotazioniPreparazioneCamere.Remove(item);
                if (item.Id != 0) model.CancellaPreparazioneCamere(item);
            }
        }

        /// <summary>
        /// A row is keyed by linen type alone, or by linen type plus exception type and value;
        /// adding an existing key overwrites bridator quantity instead of creating a duplicate.
        /// </summary>
        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            // A linen type is required, and an exception value is required whenever an exception
            // type has been typed.
            if (model.TipoBiancheriaCorrente == null) return;
            if (string.IsNullOrEmpty(model.TipoEccezione) == false && model.Eccezione.HasValue == false) return;

            Annotazionipreparazionecamere item = null;
            // With no exception type, the match ignores the exception fields: if linen 5 already
            // has a row with exception "X", adding linen 5 without an exception updates that row.
            if (string.IsNullOrEmpty(model.TipoEccezione))
                item = model.PreparazioneCorrente.AnnotazioniPreparazioneCamere.FirstOrDefault(x => x.IdHousekeppingtabelle == model.TipoBiancheriaCorrente.Id);
            else
                item = model.PreparazioneCorrente.AnnotazioniPreparazioneCamere.FirstOrDefault(x => x.IdHousekeppingtabelle == model.TipoBiancheriaCorrente.Id && x.TipoEccezione == model.TipoEccezione && x.Eccezione == model.Eccezione);

            if(item == null)
            {
                item = new Annotazionipreparazionecamere();

                item.IdHousekeppingtabelle = model.TipoBiancheriaCorrente.Id;
                item.Descrizione = model.TipoBiancheriaCorrente.Descrizione;
                
                // The exception fields are copied only when a type is given; otherwise they keep
                // the new object's defaults.
                if (string.IsNullOrEmpty(model.TipoEccezione) == false)
                {
                    item.TipoEccezione = model.TipoEccezione;
                    item.Eccezione = model.Eccezione;
                }

                model.PreparazioneCorrente.AnnotazioniPreparazioneCamere.Add(item);
            }
            
            // The quantity is assigned, not added, so pressing Aggiungi twice with 3 leaves 3.
            item.Quantita = model.TipoBiancheriaCorrenteQuantita;
        }

        private void btnDefault_Click(object sender, RoutedEventArgs e)
        {
            model.VediPageDefaultCamere();
        }

        private void btnAccorpa_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingPreparazioneAccorpa();
        }

        private void btnAggiungiBase_Click(object sender, RoutedEventArgs e)
        {
            model.HouseKeepingPreparazioneBase();
        }

        /// <summary>
        /// Selecting a row copies bridator values back into the input fields, so editing and pressing
        /// Aggiungi updates that same row.
        /// </summary>
        private void listView2_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.swModificabile == false) return;
            if (listView2.SelectedItem == null) return;

            Annotazionipreparazionecamere item = listView2.SelectedItem as Annotazionipreparazionecamere;

            // If the Id is not in ListaBiancheria the current type becomes null, and Aggiungi then
            // returns at its first guard.
            model.TipoBiancheriaCorrente = model.ListaBiancheria.FirstOrDefault(x => x.Id == item.IdHousekeppingtabelle);
            model.TipoBiancheriaCorrenteQuantita = item.Quantita;
            model.TipoEccezione = item.TipoEccezione;
            model.Eccezione = item.Eccezione;
        }
    }
}
