/*
 * Part of a view model that posts accounting entries and moves stock data between a front-office
 * link and the accounting system. PNAggiorna saves the current journal entry's VAT rows and then
 * its account rows, fixing signs and writing cost allocations, while DataCompetenza and
 * ControlloTotali derive period dates and taxable amounts. Accounting acquisition runs export then
 * import, either on a BackgroundWorker or for each eligible link in a loop on the calling thread,
 * and stamps the pass date on the link when swOkEsporta is set. swEsci is cleared while work runs
 * and set again at the end.
 */
using AcquisizioneFrontOffice.DataAccess;
using AcquisizioneFrontOffice.Model;
using GestioneAnagrafica;
using LibreriaContabilita;
using LibreriaHotel;
using System;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;

namespace AcquisizioneFrontOffice.VVModel
{
    public partial class AcquisizioneFrontOfficeVVM : INotifyPropertyChanged
    {
        private void PNAggiorna()
        {
            // Multiplier used by both sign swaps below to turn a negative amount into its positive
            // opposite.
            int add = -1;
            // VAT rows get the entry id and are saved before any account row.
            foreach (var i in PrimaNotaCorrente.ListaIva)
            {
                i.IdPrimaNota = PrimaNotaCorrente.Id;
                LibreriaContabilita.MovimentiContabili.AggiornoIva(i);
            }
            // Rows are saved in Rigo order, so the database receives them in line order.
            foreach (var i in PrimaNotaCorrente.ListaConti.OrderBy(o => o.Rigo))
            {
                // A negative debit becomes a positive credit of the same size (add is -1), e.g.
                // Dare -50 becomes Avere 50 with Dare cleared. The credit check below runs after
                // this, so a row swapped here is not swapped back because bridator credit is now
                // positive.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(i.ImportoDare) && i.ImportoDare < 0)
                {
                    i.ImportoAvere = i.ImportoDare * add;
                    i.ImportoDare = null;
                }
                // A negative credit moves to the debit side, e.g. Avere -20 becomes Dare 20 with
                // Avere cleared.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(i.ImportoAvere) && i.ImportoAvere < 0)
                {
                    i.ImportoDare = i.ImportoAvere * add;
                    i.ImportoAvere = null;
                }
                // The id is stamped after the sign fixes, so the saved row carries the corrected
                // amounts.
                i.IdPrimaNota = PrimaNotaCorrente.Id;
                LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(i);
                // Nullable result: only a true from ctrCentroCosto triggers allocation, and the
                // check runs only when the posting rule has cost centres switched on.
                bool? swCC = false;
                if (CausaleCorrente.swCentroCosti == true)
                    swCC = ctrCentroCosto(i.TipoConto, i.IdScheda);
                if (swCC == true)
                {
                    // The header allocation is written unless cost centre, commessa and cantiere
                    // are all null or zero; the row-level check below is independent, so both
                    // calls can run for one row.
                    if (!(Libreria.FunzioniNumeriche.IsNullOrZero(PrimaNotaCorrente.IdCentrocosto) && Libreria.FunzioniNumeriche.IsNullOrZero(PrimaNotaCorrente.IdAppaltoCommessa)) || !Libreria.FunzioniNumeriche.IsNullOrZero(PrimaNotaCorrente.IdCantiere))

                        LibreriaContabilita.MovimentiContabili.AggiornaCosti(i, PrimaNotaCorrente.IdCentrocosto, PrimaNotaCorrente.IdAppaltoCommessa, PrimaNotaCorrente.IdCantiere);
                    if (!(Libreria.FunzioniNumeriche.IsNullOrZero(i.IdCentrocosto) && Libreria.FunzioniNumeriche.IsNullOrZero(i.IdAppaltoCommessa)) || !Libreria.FunzioniNumeriche.IsNullOrZero(i.IdCantiere))
                        LibreriaContabilita.MovimentiContabili.AggiornaCosti(i, i.IdCentrocosto, i.IdAppaltoCommessa, i.IdCantiere);
                }

            }
        }

        /// <summary>
        /// Maps the document date to the last day of the quarter after bridator own quarter, e.g. 10 Feb
        /// gives 30 Jun of the same year. Throws if DataDocumento has no value.
        /// </summary>
        private DateTime DataCompetenza()
        {
            // The initial value is always overwritten, since the switch covers months 1 to 12;
            // e.g. 15 Nov gives 31 Mar of the following year.
            DateTime dataComp = PrimaNotaCorrente.DataDocumento.Value; ;
            switch (PrimaNotaCorrente.DataDocumento.Value.Month)
            {
                case 1:
                case 2:
                case 3:
                    dataComp = new DateTime(PrimaNotaCorrente.DataDocumento.Value.Year, 6, 30);
                    break;
                case 4:
                case 5:
                case 6:
                    dataComp = new DateTime(PrimaNotaCorrente.DataDocumento.Value.Year, 9, 30);
                    break;
                case 7:
                case 8:
                case 9:
                    dataComp = new DateTime(PrimaNotaCorrente.DataDocumento.Value.Year, 12, 31);
                    break;
                case 10:
                case 11:
                case 12:
                    dataComp = new DateTime(PrimaNotaCorrente.DataDocumento.Value.Year + 1, 3, 31);
                    break;
            }
            return dataComp;
        }

        private void ControlloTotali(CassaEsporta item)
        {
            // Each row is recomputed in place; nothing is totalled or returned.
            foreach (var conti in item.ListaConti)
            {
                decimal importo = 0;
                // Debit wins when non-zero, otherwise the credit is used, e.g. Dare null and Avere
                // 122 gives importo 122.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(conti.Dare))
                {
                    importo = Libreria.FunzioniNumeriche.ToDecimal(conti.Dare);
                }
                else
                {
                    importo = Libreria.FunzioniNumeriche.ToDecimal(conti.Avere);
                }
                switch (conti.TipoConto)
                {
                    case "":
                    case "A":
                    case "U":
                        // For these types the amount is split into tax and taxable part: if
                        // CalcoloImposta returns 22 on 122, Imponibile becomes 100.
                        decimal imposta = Libreria.Varie.CalcoloImposta(importo, conti.CodiceIva, true);
                        conti.Imposta = imposta;
                        conti.Imponibile = importo - imposta;
                        break;
                    case "C":
                    case "I":
                    case "V":
                    case "S":
                    case "SC":
                    case "CP":
                    case "CPU":
                        // Other known types take the whole amount as taxable, and Imposta is left
                        // as it was.
                        conti.Imponibile = importo;
                        break;
                    default:
                        // An unknown type shows a stop message for that row, but the loop goes on
                        // and the row is left unchanged.
                        MessageBox.Show("Tipo non gestito " + conti.TipoConto, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                        break;
                }
            }
        }
        /// <summary>
        /// Returns at once; swEsci stays false until the completion handler runs.
        /// </summary>
        public void AcquisizioneContabilita()
        {
            swEsci = false;
            var worker = new BackgroundWorker();
            worker.DoWork += InizioAcquisizioneContabilita;
            worker.RunWorkerCompleted += FineAcquisizioneContabilita;
            worker.RunWorkerAsync();

        }

        private void InizioAcquisizioneContabilita(object? sender, DoWorkEventArgs e)
        {
            System.Diagnostics.Stopwatch tempo = new System.Diagnostics.Stopwatch();
            tempo.Start();
            // Both phases share one Stopwatch, and import runs only when export left swOkEsporta
            // set.
            EsportaContabilita(tempo);
            if (swOkEsporta)
            {
                ImportaContabilita(tempo);
            }
            tempo.Stop();
        }
        private void FineAcquisizioneContabilita(object? sender, RunWorkerCompletedEventArgs e)
        {
            // Rethrowing here leaves swEsci false and skips the date update and the final message.
            if (e.Error != null)
                throw e.Error;

            // The link's pass date is stamped only when swOkEsporta is set.
            if (swOkEsporta)
                AggiornaDataContabilita();
            swEsci = true;
            System.Windows.MessageBox.Show("Fine acquisizione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void AcquisizioneTuttiContabilita()
        {
            // The dialog's default answer is No, so nothing runs unless the user confirms.
            if (System.Windows.MessageBox.Show("Confermi l'acquisizione di tutti i raccordi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                // The date is captured once and reassigned before each link, so every link is
                // processed with the date in effect at the start.
                DateTime tempdt = this.DataPassaggio;
                System.Diagnostics.Stopwatch tempo = new System.Diagnostics.Stopwatch();
                tempo.Start();
                swEsci = false;
                
                // Runs on the calling thread, unlike the BackgroundWorker path, and blocks until
                // every link is processed.
                foreach (var racc in ListaRaccordi)
                {
                    // A link qualifies when it has a stay sub-account (id or object), lives on the
                    // same database and was last passed before the captured date.
                    if ((racc.IdSottocontoSoggiorno != null || racc.SottocontoSoggiorno != null)
                        && racc.swStessoDB == true
                        && racc.DataUltimoPassaggioContabilita < tempdt)
                    {
                        // Export, import and the date update all read RaccordoCorrente, so it must
                        // be set first; with duplicate ids the first link with that id is chosen.
                        RaccordoCorrente = ListaRaccordi.First(x => x.Id == racc.Id);
                        DataPassaggio = tempdt;
                        EsportaContabilita(tempo);
                        if (swOkEsporta)
                        {
                            ImportaContabilita(tempo);
                            // Unlike the single-link path, the flag is checked again after import
                            // before the date is stamped.
                            if (swOkEsporta)
                                AggiornaDataContabilita();
    
                        }
                    }
                }
                tempo.Stop();
                swEsci = true;
                System.Windows.MessageBox.Show("Fine acquisizione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        /// <summary>
        /// Relies on RaccordoCorrente and DataPassaggio already being set; the provider persists
        /// the changed link.
        /// </summary>
        private void AggiornaDataContabilita()
        {
            this.RaccordoCorrente.DataUltimoPassaggioContabilita = DataPassaggio;
            provider.AggiornaRaccordo(this.RaccordoCorrente);
        }

        private bool AbilitaEsportaMagazzinoCommand()
        {
            bool abilita = false;
            if (RaccordoCorrente != null)
            {
                abilita = true;
                // Exporting stock to a file is for links on another database with the ZENRELOR layout,
                // a previous stock date and a transfer date.
                if (RaccordoCorrente.swStessoDB == true)
                    abilita = false;
                else
                {
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.DataUltimoPassaggioMagazzino))
                        abilita = false;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(DataPassaggio))
                        abilita = false;
                }
                // An empty link list or a layout other than ZENRELOR disables export, whatever the
                // dates.
                if (ListaRaccordi.Count() == 0)
                    abilita = false;
                if (RaccordoCorrente.Tracciato != "ZENRELOR")
                    abilita = false;
            }

            return abilita;
        }
        /// <summary>
        /// Import needs a link on another database with the ZENRELOR layout; no dates are checked,
        /// and user module 6 always disables it.
        /// </summary>
        private bool AbilitaImportaMagazzinoCommand()
        {
            bool abilita = false;
            if (RaccordoCorrente != null)
            {
                abilita = true;
                if (RaccordoCorrente.swStessoDB == true)
                    abilita = false;
                // With an empty link list this sets the flag back to true, though the ZENRELOR and
                // user-module checks after it can still turn it off.
                if (ListaRaccordi.Count() == 0)
                    abilita = true;
                if (RaccordoCorrente.Tracciato != "ZENRELOR")
                    abilita = false;
                if (Libreria.InfoGlobali.ModuloUtente == 6)
                    abilita = false;
            }

            return abilita;
        }

        /// <summary>
        /// Acquisition is the same-database counterpart of export: it needs a link on the same
        /// database, a previous stock date and a transfer date.
        /// </summary>
        private bool AbilitaAAcquisizioneMagazzinoCommand()
        {
            bool abilita = false;
            if (RaccordoCorrente != null)
            {
                abilita = true;
                if (RaccordoCorrente.swStessoDB != true)
                    abilita = false;
                else
                {
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(RaccordoCorrente.DataUltimoPassaggioMagazzino))
                        abilita = false;
                    if (Libreria.FunzioniNumeriche.IsNullOrZero(DataPassaggio))
                        abilita = false;
                }
                    
                
            }
            // These two checks run even when no link is selected, and either one disables the
            // command.
            if (Libreria.InfoGlobali.ModuloUtente == 6)
                abilita = false;
            if (ListaRaccordi == null || ListaRaccordi.Count() == 0)
                abilita = false;

            return abilita;
        }
        /// <summary>
        /// Same pattern as accounting acquisition: work runs on a BackgroundWorker and swEsci is
        /// cleared until completion.
        /// </summary>
        public void EsportaMagazzino()
        {
            swEsci = false;
            var worker = new BackgroundWorker();
            worker.DoWork += InizioEsportaMagazzino;
            worker.RunWorkerCompleted += FineEsportaMagazzino;
            worker.RunWorkerAsync();

        }

        private void InizioEsportaMagazzino(object? sender, DoWorkEventArgs e)
        {
            System.Diagnostics.Stopwatch tempo = new System.Diagnostics.Stopwatch();
            tempo.Start();
            EsportaMagazzino(tempo);
            tempo.Stop();
        }
        private void FineEsportaMagazzino(object? sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
                throw e.Error;

            // The XML file is written in the completion handler, after the background work has
            // filled ListaAddebitiEsporta, at a fixed name under PercorsoFile.
            NomeFile = this.PercorsoFile + "\\esportamagazzino.xml";
            this.provider.EsportMagazzinoFileXml(this.ListaAddebitiEsporta, this.nomefile);
            // The stock pass date is updated after the file write, with no success flag checked.
            AggiornaDataMagazzino();
            System.Windows.MessageBox.Show("Fine esportazione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // swEsci is set only after the user closes the message box.
            swEsci = true;
        }

    }
}
