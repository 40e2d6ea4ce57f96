/*
 * Manages the movements of the current asset. Three enable checks gate the new, update and delete
 * commands. AggiungiMovimento and ModificaMovimento set up CespiteMovimentoCorrente, and
 * CancellaMovimento and AggiornaMovimento save through provider and then reload with
 * LeggiMovimenti. For a "PE" or "VE" movement not flagged as a partial sale, the existing "MV" and
 * "PV" movements are removed, and on update the user may recreate one from the recomputed net
 * value.
 */
using AnagraficaCespiti.DataAccess;
using AnagraficaCespiti.Model;
using Libreria;
using Main;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;

namespace AnagraficaCespiti.VVModel
{
    /// <summary>
    /// Viewmodel Per le Anagrafiche Cespiti
    /// </summary>
    public partial class AnagraficaCespitiVVM : INotifyPropertyChanged
    {
        #region Movimenti
        //CONDIZIONI ABILITAZIONE
        private bool AbilitaNuovoMovimentiCommand()
        {
            // Enabled by default. It turns off when no asset is selected or when the asset's
            // swChiuso is true; a null swChiuso counts as false.
            bool Result = true;

            if (CespiteCorrente == null)
                Result = false;
            else
            {
                if ((CespiteCorrente.swChiuso ?? false))
                    Result = false;
            }
            //ok
            return Result;
        }
        //CONDIZIONI ABILITAZIONE
        private bool AbilitaAggiornaMovimentiCommand()
        {
            bool Result = false;

            if (CespiteMovimentoCorrente == null)
                Result = false;
            else
            {
                Result = CespiteMovimentoCorrente.IsValid;
                // The result comes from ctrMovimento(false), and a movement with swRegistro true
                // is then always disabled.
                Result = ctrMovimento(false);
                if ((CespiteMovimentoCorrente.swRegistro ?? false))
                    Result = false;
            }
            //ok
            return Result;
        }
        //CONDIZIONI ABILITAZIONE
        private bool AbilitaCancellaMovimentiCommand()
        {
            bool Result = true;

            // An Id of 0 means the movement has not been saved yet, so there is nothing to delete.
            if (CespiteMovimentoCorrente == null || CespiteMovimentoCorrente.Id == 0)
                Result = false;
            else
            {
                if ((CespiteMovimentoCorrente.swRegistro ?? false))
                    Result = false;
            }

            //ok
            return Result;
        }




        /// <summary>
        /// aggiunge movimento
        /// </summary>
        public void AggiungiMovimento()
        {
            CespiteMovimentoCorrente = new Cespitimovimenti() { IdCespite = CespiteCorrente.Id };
            // Picks the default type. With totals present, a net value of 0 and at least one
            // movement, it picks "VE". With no movements it picks "AC", otherwise "FO". For
            // example, two movements netting to 0 give "VE", but the same list with TotaliCespiti
            // null gives "FO".
            if (TotaliCespiti != null && TotaliCespiti.ValoreNetto == 0 && CespiteCorrente.ListaMovimenti.Count() != 0) // cespite venduto
                CespiteMovimentoCorrente.TipoMovimento = "VE";
            else if (CespiteCorrente.ListaMovimenti.Count() == 0) // CESPITE NUOVO
                CespiteMovimentoCorrente.TipoMovimento = "AC";
            else
                CespiteMovimentoCorrente.TipoMovimento = "FO";
            // A new movement has no previous type, and swRegistro starts true.
            TipoPrecedente = string.Empty;
            swRegistro = true;
            UCAC.cboTipoMovimento.Focus();
        }
        /// <summary>
        /// modifica movimento
        /// </summary>
        public void ModificaMovimento(int Idmovimento)
        {
            // First throws if Idmovimento is not in ListaMovimenti, so the id must come from the
            // loaded list.
            swRegistro = true;
            // leggo e carico i dati del movimento
            CespiteMovimentoCorrente = CespiteCorrente.ListaMovimenti.First(x => x.Id == Idmovimento);
            // A movement already flagged swRegistro turns off the viewmodel's swRegistro.
            if (CespiteMovimentoCorrente.swRegistro??false) swRegistro=false;
            // Keeps the type as loaded, before the user edits it.
            TipoPrecedente = CespiteMovimentoCorrente.TipoMovimento;
            UCAC.cboTipoMovimento.Focus();
        }

        /// <summary>
        /// Cancellazione del movimento
        /// </summary>
        public void CancellaMovimento()
        {
            // Confermo Operazione...
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                MessageBoxResult.No) == MessageBoxResult.No) return;

            // Cancello il movimento
            if (!provider.CancellaCespiteMovimento(CespiteMovimentoCorrente))
                return;

            //cancella i movimenti di plusvalenza/minusvalenza
            if ((CespiteMovimentoCorrente.TipoMovimento == "PE" || CespiteMovimentoCorrente.TipoMovimento == "VE") && !(CespiteMovimentoCorrente.swVenditaParziale ?? false))
            {
                // Searches the list loaded before the deletion, so only the first "MV" and the
                // first "PV" found are removed.
                Cespitimovimenti re = CespiteCorrente.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV");
                if (re != null) provider.CancellaCespiteMovimento(re);
                Cespitimovimenti pe = CespiteCorrente.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV");
                if (pe != null) provider.CancellaCespiteMovimento(pe);
            }

            //ri-leggo il cespite
            LeggiMovimenti();
        }
        /// <summary>
        /// Aggiornamento del movimento
        /// </summary>
        public void AggiornaMovimento()
        {
            // Aggiorno il movimento
            if (!provider.AggiornaCespiteMovimento(CespiteMovimentoCorrente))
                return;
            //registrare la plusvalenza o minuslavenza
            if ((CespiteMovimentoCorrente.TipoMovimento == "PE" || CespiteMovimentoCorrente.TipoMovimento == "VE") && !(CespiteMovimentoCorrente.swVenditaParziale ?? false))
            {


                // The dialog defaults to No, so only an explicit Yes rebuilds the gain or loss.
                if (MessageBox.Show("Creo Plusvalenza/Minuslaveza?",
                    InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    // Any earlier gain or loss is removed first, so the net value recomputed below
                    // does not include it.
                    Cespitimovimenti re = CespiteCorrente.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "MV");
                    if (re != null) provider.CancellaCespiteMovimento(re);
                    Cespitimovimenti pe = CespiteCorrente.ListaMovimenti.FirstOrDefault(x => x.TipoMovimento == "PV");
                    if (pe != null) provider.CancellaCespiteMovimento(pe);

                    // The date is kept first, because LeggiMovimenti replaces
                    // CespiteMovimentoCorrente with an empty movement.
                    DateTime data = CespiteMovimentoCorrente.DataMovimento;
                    // Reloads so that TotaliCespiti reflects the saved sale without the removed
                    // "MV" and "PV".
                    LeggiMovimenti();
                    // A negative net value means a gain of its absolute value; for example, a net
                    // of -500 gives a "PV" of 500. A positive net of 300 gives an "MV" of 300, and
                    // a net of 0 creates neither.
                    if (TotaliCespiti.ValoreNetto < 0)
                    {
                        pe = new Cespitimovimenti();
                        pe.IdCespite = CespiteCorrente.Id;
                        pe.TipoMovimento = "PV";
                        pe.Descrizione = "Plusvalenza";
                        pe.DataMovimento = data;
                        pe.ValoreMovimento = Math.Abs(TotaliCespiti.ValoreNetto);
                        // The new movement is saved through the same update call used for edits.
                        provider.AggiornaCespiteMovimento(pe);
                    }
                    if (TotaliCespiti.ValoreNetto > 0)
                    {
                        re = new Cespitimovimenti();
                        re.IdCespite = CespiteCorrente.Id;
                        re.TipoMovimento = "MV";
                        re.Descrizione = "Minusvalenza";
                        re.DataMovimento = data;
                        re.ValoreMovimento = Math.Abs(TotaliCespiti.ValoreNetto);
                        provider.AggiornaCespiteMovimento(re);
                    }
                }
            }

            //ri-leggo il cespite
            LeggiMovimenti();
        }
        //*** procedure di ri-lettura cespite
        /// <summary>
        /// rilegge e ricarica i movimenti e sistema il cespite corrente
        /// </summary>
        private void LeggiMovimenti()
        {
            // Replaces the collection with a fresh read from the provider and then recomputes the
            // totals. The final reset leaves an empty current movement, so after any save or
            // delete no movement stays selected.
            CespiteCorrente.ListaMovimenti = new ObservableCollection<Cespitimovimenti>(provider.LeggiCespitiMovimenti(CespiteCorrente.Id));
            CalcoloTotali(null, null, this.CespiteCorrente);
            // Inizializzo il nuovo movimento
            CespiteMovimentoCorrente = new Cespitimovimenti();
        }
        #endregion

    }
}
