/*
 * Manages the movement mappings of the current front office link (RaccordoCorrente), decides which
 * accounting commands are enabled, and starts the accounting export. SelezionaRaccordoMovimenti
 * filters and sorts the link's movements by TipoMovimentoFiltro and hosts a matching list control
 * in UCAFORRM.grdLista. It then calls VediUcMovimenti, which hosts the matching detail editor in
 * grdMovimenti. NuovoMovimento and ModificaMovimento set RaccordoMovimentoCorrente and move focus
 * into that editor. AggiornaMovimento and CancellaMovimento write through provider and then
 * rebuild the view, and the Abilita methods compute enable flags from RaccordoCorrente,
 * ListaRaccordi and DataPassaggio. EsportaContabilita runs the export on a BackgroundWorker.
 */
using Libreria;
using Libreria.LibreContabilita;
using Libreria.MasterDetail;
using AcquisizioneFrontOffice.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using System.Data;
using AcquisizioneFrontOffice.DataAccess;
using LibreriaMagazzino.Model;
using System.Diagnostics;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Rebuilds the movement list and the editor for the current TipoMovimentoFiltro.
        /// RaccordoCorrente, its ListaMovimenti and UCAFORRM are dereferenced without checks, so
        /// all must be set before this is called.
        /// </summary>
        internal void SelezionaRaccordoMovimenti()
        {
            // A new collection is built rather than filtering in place, so
            // RaccordoCorrente.ListaMovimenti keeps movements of every type. The match is an exact
            // string comparison, so a Tipo of "a" would not appear under filter "A".
            ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(RaccordoCorrente.ListaMovimenti.Where(x => x.Tipo == TipoMovimentoFiltro));

            // Each movement type gets bridator own sort key and bridator own list control in grdLista. The
            // grid is cleared first so exactly one list control is ever hosted. A filter value
            // outside these cases leaves the filtered list unsorted and the grid as it was.
            switch (TipoMovimentoFiltro)
            {
                case "A":
                    // OrderBy is a stable sort, so movements with equal CodiceArticolo keep their
                    // order from ListaMovimenti. The other cases behave the same way on their own
                    // keys.
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.CodiceArticolo));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaArticoli ucMovimentiListaArticoli = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaArticoli(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaArticoli);

                    break;
                case "R":
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneReparto));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaReparti ucMovimentiListaReparti = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaReparti(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaReparti);

                    break;

                case "S":
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneRisorsa));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaRisorse ucMovimentiListaRisorse = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaRisorse(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaRisorse);

                    break;
                case "I":
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneTipoIncasso));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaIncassi ucMovimentiListaIncassi = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaIncassi(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaIncassi);

                    break;

                case "G":
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneGruppo));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaGruppo ucMovimentiListaGruppo = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaGruppo(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaGruppo);

                    break;

                case "V":
                    // With the ZENRELOR layout the VAT code mapping is refused, and the break leaves
                    // both the list and grdLista unchanged. VediUcMovimenti below still runs and
                    // loads the VAT detail editor.
                    if (RaccordoCorrente.Tracciato == "ZENRELOR")
                    {
                        MessageBox.Show("Utilizzabile solo per esportazione Team system/B-Point/Sigla", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                        break;
                    }
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneCodiceIVA));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIva ucMovimentiListaCodiciIva = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIva(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaCodiciIva);

                    break;

                case "P":
                    // Sorts on the same VAT description key as "V" but hosts the split payment
                    // list. Unlike "V", it has no Tracciato check.
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneCodiceIVA));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIvaSplitPayment ucMovimentiListaCodiciIvaSplitPayment = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIvaSplitPayment(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaCodiciIvaSplitPayment);

                    break;
                case "C":
                    ListaRaccordiMovimenti = new ObservableCollection<Raccordihotelmovimenti>(ListaRaccordiMovimenti.OrderBy(x => x.DescrizioneSottoconto));
                    UCAcquisizioneFrontOfficeRaccordoMovimentiListaSottoconti ucMovimentiListaSottoconti = new UCAcquisizioneFrontOfficeRaccordoMovimentiListaSottoconti(this);

                    UCAFORRM.grdLista.Children.Clear();
                    UCAFORRM.grdLista.Children.Add(ucMovimentiListaSottoconti);

                    break;
            }
            // Runs for every filter value, including values outside the cases and the refused "V"
            // case. It also replaces RaccordoMovimentoCorrente with a blank instance, so after any
            // refresh no existing movement is current.
            VediUcMovimenti();
        }

        /// <summary>
        /// Starts a new movement of the filtered type. The visibility flags are copied from
        /// swContabilita and swMagazzino first, so the editor starts from the link-level settings.
        /// </summary>
        internal void NuovoMovimento()
        {
            swContabilitaMovimenti = swContabilita;
            swMagazzinoMovimenti = swMagazzino;

            // The new movement is linked to the current link by Id, takes the current filter as
            // its Tipo, and starts with TipoRicavo "O".
            RaccordoMovimentoCorrente = new Raccordihotelmovimenti
            {
                IdRaccordoHotel = RaccordoCorrente.Id,
                Tipo = TipoMovimentoFiltro,
                TipoRicavo = "O"
            };
            // This only adds the movement in memory; nothing is written until AggiornaMovimento
            // calls provider. ListaRaccordiMovimenti is a separate copy, so the new item appears
            // in the list only after the next SelezionaRaccordoMovimenti.
            RaccordoCorrente.ListaMovimenti.Add(RaccordoMovimentoCorrente);
            // For filter "C", FocusMovimento has no case, so no control receives focus.
            FocusMovimento();
        }

        /// <summary>
        /// Hosts the detail editor for the current filter in grdMovimenti.
        /// RaccordoMovimentoCorrente is reset to a new, non-null instance, not to null. A filter
        /// value outside the cases leaves grdMovimenti as it was.
        /// </summary>
        private void VediUcMovimenti()
        {
            RaccordoMovimentoCorrente = new Raccordihotelmovimenti();
            switch (TipoMovimentoFiltro)
            {
                case "A":
                    // swStessoDB is nullable, and "== true" sends both null and false to the else
                    // branch. For "A", "R", "S", "I" and "G", true picks the Id-based editor and
                    // anything else picks the other one.
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIdArticolo ucMovimentiIdArticolo = new UCAcquisizioneFrontOfficeRaccordoMovimentiIdArticolo(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiIdArticolo);
                    }
                    else
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiArticolo ucMovimentiArticolo = new UCAcquisizioneFrontOfficeRaccordoMovimentiArticolo(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiArticolo);
                    }
                    break;

                case "R":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIdReparto ucMovimentiIdReparto = new UCAcquisizioneFrontOfficeRaccordoMovimentiIdReparto(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiIdReparto);
                    }
                    else
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiReparto ucMovimentiReparto = new UCAcquisizioneFrontOfficeRaccordoMovimentiReparto(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiReparto);
                    }
                    break;
                case "S":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIdRisorsa ucMovimentiIdRisorsa = new UCAcquisizioneFrontOfficeRaccordoMovimentiIdRisorsa(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiIdRisorsa);
                    }
                    else
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa ucMovimentiRisorsa = new UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiRisorsa);
                    }
                    break;

                case "I":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIdIncasso ucMovimentiIdIncasso = new UCAcquisizioneFrontOfficeRaccordoMovimentiIdIncasso(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiIdIncasso);
                    }
                    else
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIncasso ucMovimentiIncasso = new UCAcquisizioneFrontOfficeRaccordoMovimentiIncasso(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiIncasso);
                    }
                    break;

                case "G":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiIdGruppo ucMovimentiGruppoRaccordoMovimenti = new UCAcquisizioneFrontOfficeRaccordoMovimentiIdGruppo(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiGruppoRaccordoMovimenti);
                    }
                    else
                    {
                        UCAcquisizioneFrontOfficeRaccordoMovimentiGruppo ucMovimentiGruppoNuovoRaccordoPrenotazioni = new UCAcquisizioneFrontOfficeRaccordoMovimentiGruppo(this);

                        UCAFORRM.grdMovimenti.Children.Clear();
                        UCAFORRM.grdMovimenti.Children.Add(ucMovimentiGruppoNuovoRaccordoPrenotazioni);
                    }
                    break;

                case "V":
                    // "V", "P" and "C" each have a single editor, whatever swStessoDB holds.
                    UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIva ucMovimentiCodiceIva = new UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIva(this);

                    UCAFORRM.grdMovimenti.Children.Clear();
                    UCAFORRM.grdMovimenti.Children.Add(ucMovimentiCodiceIva);
                    break;

                case "P":
                    UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIvaSplitPayment ucMovimentiCodiceIvaSplitPayment = new UCAcquisizioneFrontOfficeRaccordoMovimentiCodiceIvaSplitPayment(this);

                    UCAFORRM.grdMovimenti.Children.Clear();
                    UCAFORRM.grdMovimenti.Children.Add(ucMovimentiCodiceIvaSplitPayment);
                    break;
                case "C":
                    UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti ucMovimentiSottoconti = new UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti(this);

                    UCAFORRM.grdMovimenti.Children.Clear();
                    UCAFORRM.grdMovimenti.Children.Add(ucMovimentiSottoconti);
                    break;
            }
        }

        /// <summary>
        /// Puts focus on the first input of the editor for the current type. It reads the UCAFORRM
        /// fields, not the grid children, so the field used must refer to the editor hosted for the
        /// same type and swStessoDB value. The split here has to match the one in VediUcMovimenti.
        /// </summary>
        private void FocusMovimento()
        {
            switch (TipoMovimentoFiltro)
            {
                case "A":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAFORRMIA.cboServizio.Focus();
                    }
                    else
                    {
                        UCAFORRMA.cboServizio.Focus();
                    }
                    break;
                case "R":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAFORRMIR.cmbReparto.Focus();
                    }
                    else
                    {
                        UCAFORRMR.cmbReparto.Focus();
                    }
                    break;
                case "S":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAFORRMIS.cmbRisorsa.Focus();
                    }
                    else
                    {
                        UCAFORRMS.cmbRisorsa.Focus();
                    }
                    break;

                case "I":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAFORRMII.cmbIncasso.Focus();
                    }
                    else
                    {
                        UCAFORRMI.cmbIncasso.Focus();
                    }
                    break;
                case "G":
                    if (RaccordoCorrente.swStessoDB == true)
                    {
                        UCAFORRMIG.cmbGruppo.Focus();
                    }
                    else
                    {
                        UCAFORRMG.cmbGruppo.Focus();
                    }
                    break;
                case "V":
                    // "V" and "P" have no swStessoDB split, matching their single editors in
                    // VediUcMovimenti.
                    UCAFORRMIV.cmbCodiceIva.Focus();
                    break;

                case "P":
                    UCAFORRMIVSP.cmbCodiceIva.Focus();
                    break;
            }
        }

        /// <summary>
        /// Rebuilds ListaUnitaMisure for the article of the current movement. The list is emptied
        /// first, so a null or zero IdArticolo, or an Id missing from ElencoServizi, leaves it
        /// empty and leaves swMagazzinoMovimenti unchanged.
        /// </summary>
        internal void ctrIdArticolo()
        {
            Articoliunitamisure modelArticoliunitamisure = new Articoliunitamisure();
            ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();

            if (!FunzioniNumeriche.IsNullOrZero(RaccordoMovimentoCorrente.IdArticolo))
            {
                Articoli servizioCorrente = ElencoServizi.FirstOrDefault(x => x.Id == RaccordoMovimentoCorrente.IdArticolo);
                if (servizioCorrente != null)
                {
                    // The ObservableCollection constructor copies the items, so the insert below
                    // does not change servizioCorrente.ListaUnitaMisure.
                    ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>(servizioCorrente.ListaUnitaMisure);
                    // With fewer than two units, or a service whose htlTipoServizio is "A", the
                    // warehouse part is hidden. For example, one unit gives Collapsed, while three
                    // units of another type give a four-item list and Visible.
                    if (ListaUnitaMisure.Count() < 2 || servizioCorrente.htlTipoServizio == "A")
                        swMagazzinoMovimenti = Visibility.Collapsed;
                    else
                    {
                        // The blank Articoliunitamisure at index 0 acts as an empty first choice.
                        ListaUnitaMisure.Insert(0, modelArticoliunitamisure);
                        swMagazzinoMovimenti = Visibility.Visible;
                    }
                }
            }
        }

        /// <summary>
        /// Persists the current movement, then calls CompletaMovimento on it, then rebuilds the
        /// view. The rebuild replaces RaccordoMovimentoCorrente with a blank movement, so anything
        /// that needs the saved movement must run before SelezionaRaccordoMovimenti.
        /// </summary>
        public void AggiornaMovimento()
        {
            provider.AggiornaMovimento(RaccordoMovimentoCorrente);
            CompletaMovimento(RaccordoMovimentoCorrente);
            SelezionaRaccordoMovimenti();
        }

        /// <summary>
        /// The movement passed in becomes current by reference, so edits made in the editor apply
        /// to the instance held in RaccordoCorrente.ListaMovimenti.
        /// </summary>
        internal void ModificaMovimento(Raccordihotelmovimenti rhm)
        {
            swContabilitaMovimenti = swContabilita;
            swMagazzinoMovimenti = swMagazzino;
            RaccordoMovimentoCorrente = rhm;
            // Must run after the flag copy above, because ctrIdArticolo may override
            // swMagazzinoMovimenti based on the article's units.
            ctrIdArticolo();
            FocusMovimento();
        }

        public void CancellaMovimento()
        {
            // The dialog defaults to No, so confirming deletion needs an explicit Yes.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // Deletes through provider first, then removes from memory. The current movement
                // is set to null, and the refresh then replaces it with a blank instance.
                provider.CancellaMovimento(RaccordoMovimentoCorrente);
                RaccordoCorrente.ListaMovimenti.Remove(RaccordoMovimentoCorrente);
                RaccordoMovimentoCorrente = null;
                SelezionaRaccordoMovimenti();
            }
        }

        /// <summary>
        /// Export is enabled only when a link is selected, its swStessoDB is not true (null counts
        /// as false), both DataUltimoPassaggioContabilita and DataPassaggio are non-null and
        /// non-zero, and ListaRaccordi has at least one item.
        /// </summary>
        private bool AbilitaEsportaContabilitaCommand()
        {
            bool abilitato = false;
            if (RaccordoCorrente != null)
            {
                abilitato = true;
                if (RaccordoCorrente.swStessoDB.GetValueOrDefault())
                    abilitato = false;
                else
                {
                    if (FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.DataUltimoPassaggioContabilita))
                        abilitato = false;
                    if (FunzioniNumeriche.IsNullOrZero(DataPassaggio))
                        abilitato = false;
                }
            }
            // This check sits outside the null block, so an empty or null ListaRaccordi disables
            // the command in every case.
            if (ListaRaccordi == null || ListaRaccordi.Count == 0)
                abilitato = false;

            return abilitato;
        }

        /// <summary>
        /// Import requires the ZENRELOR layout and a user module other than WinTeam. The last two checks
        /// override the earlier ones.
        /// </summary>
        private bool AbilitaImportaContabilitaCommand()
        {
            bool abilitato = false;
            if (RaccordoCorrente != null)
            {
                // Starts enabled and lets each later check overwrite the result. For example,
                // swStessoDB true with an empty ListaRaccordi, the ZENRELOR layout and a
                // non-WinTeam module ends enabled.
                abilitato = true;
                if (RaccordoCorrente.swStessoDB.GetValueOrDefault())
                    abilitato = false;
                // This line can turn the command back on even when swStessoDB is true, although
                // the ZENRELOR and WinTeam checks still apply after it.
                if (ListaRaccordi == null || ListaRaccordi.Count == 0)
                    abilitato = true;
                // Tracciato is compared exactly, so any other spelling or case disables import.
                if (RaccordoCorrente.Tracciato != "ZENRELOR")
                    abilitato = false;
                if (InfoGlobali.ModuloUtente == ModuloUtente.WinTeam)
                    abilitato = false;
            }
            return abilitato;
        }

        /// <summary>
        /// The mirror of the export check: acquisition needs swStessoDB true and both dates set.
        /// Outside the null block, a WinTeam module or an empty ListaRaccordi disables it.
        /// </summary>
        private bool AbilitaAAcquisizioneContabilitaCommand()
        {
            bool abilitato = false;
            if (RaccordoCorrente != null)
            {
                abilitato = true;
                if (!RaccordoCorrente.swStessoDB.GetValueOrDefault())
                    abilitato = false;
                else
                {
                    if (FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.DataUltimoPassaggioContabilita))
                        abilitato = false;
                    if (FunzioniNumeriche.IsNullOrZero(DataPassaggio))
                        abilitato = false;
                }
            }
            if (InfoGlobali.ModuloUtente == ModuloUtente.WinTeam)
                abilitato = false;
            if (ListaRaccordi == null || ListaRaccordi.Count == 0)
                abilitato = false;

            return abilitato;
        }

        internal void ScegliPercorso()
        {
            // The current path is passed in as the starting point, and the returned value replaces
            // PercorsoFile.
            PercorsoFile = Varie.SceltaDirectory(PercorsoFile);
        }

        /// <summary>
        /// swEsci is reset before every run. The TS layout with swEsportaContabilita set has bridator
        /// own work and completion handlers; every other case uses the generic ones. The worker
        /// runs off the UI thread, so the DoWork handlers must not touch WPF controls directly.
        /// </summary>
        public void EsportaContabilita()
        {
            swEsci = false;
            // A new worker is created on each call, and its handlers are attached before
            // RunWorkerAsync.
            BackgroundWorker bwRunEsportaContabilita = new BackgroundWorker();
            // A null swEsportaContabilita counts as false, so a TS link with no value set uses the
            // generic handlers.
            if (RaccordoCorrente.Tracciato == "TS" && RaccordoCorrente.swEsportaContabilita.GetValueOrDefault())
            {
                bwRunEsportaContabilita.DoWork += new DoWorkEventHandler(InizioEsportaContabilitaTS);
                bwRunEsportaContabilita.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineEsportaContabilitaTS);
            }
            else
            {
                bwRunEsportaContabilita.DoWork += new DoWorkEventHandler(InizioEsportaContabilita);
                bwRunEsportaContabilita.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineEsportaContabilita);
            }
            // Returns immediately. Completion is handled by the Fine handler attached above.
            bwRunEsportaContabilita.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the worker thread. The stopwatch is passed into the export and stopped only
        /// after it returns, so bridator reading covers the whole run.
        /// </summary>
        private void InizioEsportaContabilita(object sender, DoWorkEventArgs e)
        {
            System.Diagnostics.Stopwatch sw = new System.Diagnostics.Stopwatch();
            sw.Start();
            // Calls the overload that takes a Stopwatch, not the parameterless EsportaContabilita,
            // which would start another worker.
            EsportaContabilita(sw);
            sw.Stop();
        }
    }
}
