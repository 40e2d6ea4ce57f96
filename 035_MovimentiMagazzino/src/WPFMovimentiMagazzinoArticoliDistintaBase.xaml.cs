/*
 * Edits the distinta rows of the current movement article line. On load, each row gets a
 * sequential Rigo and has its descriptions looked up. The user either double-clicks a base
 * component in lstDistinta and picks one of its substitutes in the combo, or makes a free row
 * whose substitute comes from the Cra picker. Aggiorna checks the row and appends it if it is new,
 * Cancella removes it, and both end in FineRigo, which resets the editor. The shared state is
 * model.ArticoloDistintaSostitutivo (the row being edited), model.DistintaBaseArticolo (the chosen
 * component) and model.Cra, whose context has to be pushed again after code changes it.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using LibreriaMagazzino;
using Controlli;
using LibreriaMagazzino.Model;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Logica di interazione per WPFMovimentiMagazzinoArticoliDistintaBase.xaml
    /// </summary>

    public partial class WPFMovimentiMagazzinoArticoliDistintaBase : Window
    {
        //----------------------------------------------------------------------
        // VARIABILI UTENTE
        //----------------------------------------------------------------------

        private VVModel.MovimentiMagazzinoVVM model = null;
        //----------------------------------------------------------------------
        // COSTRUTTORI
        //----------------------------------------------------------------------
        public WPFMovimentiMagazzinoArticoliDistintaBase()
        {
        }

        public WPFMovimentiMagazzinoArticoliDistintaBase(VVModel.MovimentiMagazzinoVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            // The Cra control gets bridator own DataContext from model.Cra and must be refreshed
            // whenever model.Cra is changed.
            AggiornaDataContext();
        }

        /// <summary>
        /// Called after construction, from FineRigo, and when a free row is loaded for editing.
        /// </summary>
        private void AggiornaDataContext()
        {
            Cra.DataContext = model.Cra;
            Cra.AggiornaDataContext();
        }

        //----------------------------------------------------------------------

        public void ShowDialog()
        {

            base.ShowDialog();
        }


        //--------------------------------------------------------------------------
        // FINE ROUTINE
        //--------------------------------------------------------------------------

        //--------------------------------------------------------------------------
        // EVENTI LETTURE SCRITTURA
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // The window opens with no component selected and all editing inputs locked until a
            // row is picked or New is pressed.
            DisattivaCampi();

            // Converti tabella Rigo
            Int32 zRigo = 0;
            // The list is created when missing, so this loop and the later Count and Add calls
            // never see null.
            if (model.ItemArticoloCorrente.ListaDistintaBase == null)
                model.ItemArticoloCorrente.ListaDistintaBase = new System.Collections.ObjectModel.ObservableCollection<Movimentimagazzinodistinta>();
            foreach (Movimentimagazzinodistinta ZArticolo in model.ItemArticoloCorrente.ListaDistintaBase)
            {
                // Rows are renumbered 1, 2, 3… in list order on every load. Rows in the list
                // therefore have a Rigo of 1 or more, and btnAggiorna_Click treats Rigo 0 as a row
                // not yet added.
                zRigo += 1;
                ZArticolo.Rigo = zRigo;

                // Only rows tied to a base component have an IdArticolo to describe; the
                // substitute description is looked up for every row.
                if (!FunzioniNumeriche.IsNullOrZero(ZArticolo.IdArticolo))
                    ZArticolo.DescrizioneArticolo = LibreriaMagazzino.DataAccess.ArchiviProvider.DescrizioneArticoloRicerca(ZArticolo.IdArticolo.Value);
                
                ZArticolo.DescrizioneArticoloSostitutivo = LibreriaMagazzino.DataAccess.ArchiviProvider.DescrizioneArticoloRicerca(ZArticolo.IdArticoloSostitutivo);
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        //--------------------------------------------------------------------------
        // ROUTINE PRIVATE
        //--------------------------------------------------------------------------   
        private void DisattivaCampi()
        {
            // Clearing the component also clears which base article is being substituted;
            // FocusArticolo is what enables the inputs again.
            model.DistintaBaseArticolo = null;
            Cra.IsEnabled = false;
            cmbArticoloSostitutivi.IsEnabled = false;
            txtQuantita.IsEnabled = false;
        }

        private void lstDistinta_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (lstDistinta.SelectedItem == null) return;
        
            // The substitutes of the clicked component are loaded, then the first existing row for
            // it is taken up for editing. When no such row exists, ArticoloDistintaSostitutivo
            // becomes null.
            model.DistintaBaseArticolo = lstDistinta.SelectedItem as DistintaBasedettaglio;

            model.LeggiSostitutiviDistinta();

            // Recupero articoli dalla lista distinta
            model.ArticoloDistintaSostitutivo = model.ItemArticoloCorrente.ListaDistintaBase.FirstOrDefault(x => x.IdArticolo == model.DistintaBaseArticolo.IdArticolo);
        }

        /// <summary>
        /// Quantity is always enabled. A row with a base component gets the substitute combo, and a
        /// free row gets the Cra picker. ArticoloDistintaSostitutivo must already be set.
        /// </summary>
        private void FocusArticolo()
        {
            // Attivo campi
            txtQuantita.IsEnabled = true;

            // Focus
            if (!FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticolo))
            {
                cmbArticoloSostitutivi.IsEnabled = true;
                cmbArticoloSostitutivi.Focus();
            }
            else
            {
                Cra.IsEnabled = true;
                Cra.Focus();
            }
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            // Each New starts a blank row linked to the current movement line; its Rigo keeps its
            // default until Aggiorna appends it.
            model.ArticoloDistintaSostitutivo = new Movimentimagazzinodistinta();
            model.ArticoloDistintaSostitutivo.IdMovimentiMagazzinoArticoli = model.ItemArticoloCorrente.Id;

            // The new row takes the selected component when there is one; otherwise it becomes a
            // free row, which makes FocusArticolo enable Cra.
            if (model.DistintaBaseArticolo != null && model.DistintaBaseArticolo.IdArticolo != 0)
                model.ArticoloDistintaSostitutivo.IdArticolo = model.DistintaBaseArticolo.IdArticolo;
            else
                model.ArticoloDistintaSostitutivo.IdArticolo = null;

            model.Cra.IdArticolo = null; 

        
            FocusArticolo();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            //Aggiorno articolo 
            if (FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticolo))
                model.ArticoloDistintaSostitutivo.IdArticoloSostitutivo = FunzioniNumeriche.ToInt(model.Cra.IdArticolo);

            // A row without a substitute is neither saved nor reset.
            if (FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticoloSostitutivo)) return;

            // Quantity is required only for free rows; a component row passes even with a zero
            // quantity.
            if (FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticolo)   && FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.Quantita))
                {
                    MessageBox.Show("ATTENZIONE. Impostare la quantita ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }

            if (!FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticolo))
                model.ArticoloDistintaSostitutivo.DescrizioneArticolo = LibreriaMagazzino.DataAccess.ArchiviProvider.DescrizioneArticoloRicerca(model.ArticoloDistintaSostitutivo.IdArticolo.Value);
            model.ArticoloDistintaSostitutivo.DescrizioneArticoloSostitutivo = LibreriaMagazzino.DataAccess.ArchiviProvider.DescrizioneArticoloRicerca(model.ArticoloDistintaSostitutivo.IdArticoloSostitutivo);

            // Rigo 0 marks a row not yet in the list: it gets Count+1 and is appended, so with 3
            // rows it becomes Rigo 4. A row that was being edited is already in the list and was
            // changed in place.
            if (model.ArticoloDistintaSostitutivo.Rigo == 0)
            {
                model.ArticoloDistintaSostitutivo.Rigo = model.ItemArticoloCorrente.ListaDistintaBase.Count() + 1;
                model.ItemArticoloCorrente.ListaDistintaBase.Add(model.ArticoloDistintaSostitutivo);
            }

            FineRigo();
        }  

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            // Rows with a non-zero Id are also deleted through the model before leaving the list;
            // rows with Id 0 are only removed from the list.
            if (model.ArticoloDistintaSostitutivo.Id != 0)
                model.CancellaArticoloDistinta();

            model.ItemArticoloCorrente.ListaDistintaBase.Remove(model.ArticoloDistintaSostitutivo);

            FineRigo();

        }

        /// <summary>
        /// Shared ending of Aggiorna and Cancella. A blank row replaces the edited one, so the list
        /// item is no longer tied to the editor; the inputs are locked, and the Cra picker is
        /// cleared and refreshed.
        /// </summary>
        private void FineRigo()
        {
            model.ArticoloDistintaSostitutivo = new Movimentimagazzinodistinta();
            DisattivaCampi();

            model.Cra.IdArticolo = null;
            model.Cra.CodiceArticolo = String.Empty;    
            AggiornaDataContext();

        }

        private void ModificaDistinta(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            if (lstDistintaModifica.SelectedItem == null) return;

            // An existing row is edited in place, so Aggiorna will not append it again because its
            // Rigo is not 0.
            model.ArticoloDistintaSostitutivo = lstDistintaModifica.SelectedItem as Movimentimagazzinodistinta;

            // Testata in Modifica
            model.DistintaBaseArticolo = null;
            if (!FunzioniNumeriche.IsNullOrZero(model.ArticoloDistintaSostitutivo.IdArticolo))
            {
                // First throws if the row's article is missing from ListaDbDettaglio; the
                // component is selected again so its substitutes can be reloaded into the combo.
                model.DistintaBaseArticolo = model.ListaDbDettaglio.First(x => x.IdArticolo == model.ArticoloDistintaSostitutivo.IdArticolo);
                model.LeggiSostitutiviDistinta();
            }
            else
            {   
                // A free row loads its substitute into the Cra picker instead, and the picker
                // needs its context pushed again to show it.
                model.Cra.IdArticolo = model.ArticoloDistintaSostitutivo.IdArticoloSostitutivo;
                AggiornaDataContext();

            }

            FocusArticolo();

        }

        private void btArticoli_Click(object sender, RoutedEventArgs e)
        {
            // Turns the current row into a free row: with IdArticolo null, FocusArticolo enables
            // Cra rather than the combo.
            model.ArticoloDistintaSostitutivo.IdArticolo = null;
            cmbArticoloSostitutivi.IsEnabled = false;
            FocusArticolo();
        }


        //-------------------------------------------------------------------------------------
    }
}
