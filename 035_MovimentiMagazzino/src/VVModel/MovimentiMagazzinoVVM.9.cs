/*
 * Runs the daily collection workflow for records that come from the app, as part of the
 * MovimentiMagazzinoVVM view model. IncassiApp resets the date, causale, DDT switch and totals,
 * then opens the collection page. CalcoloIncassi groups the app records of DataIncassi into
 * per-customer and per-payment-type totals, held in ClientiIncassi and ListaTipiIncassiApp.
 * RegistraIncassi uses those totals, together with the IdAttivita and CodiceAttivita left by the
 * calculation, to update delivery notes, write a ledger entry, or only flag records as exported.
 * SbloccaIncassi clears the export flag for the date, and both posting and unlocking close the
 * page and reload the list.
 */
using System;
using System.Linq;
using MovimentiMagazzino.Model;
using LibreriaMagazzino.Model;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using System.Windows.Controls;
using Libreria;
using System.Windows;
using MovimentiMagazzino.Classi.VVModel;
using MovimentiMagazzino.DataAccess;
using MovimentiMagazzino.StampaModelli.StampeMovimenti;

namespace MovimentiMagazzino.VVModel
{
    public partial class MovimentiMagazzinoVVM : ZENRELORModel
    {
        #region METODI

        /// <summary>
        /// Sets swArticoloMovimento before LeggiMovimenti runs, so the reload already sees it as
        /// true.
        /// </summary>
        internal void EsciPageElencoMovimentiApp()
        {
            swArticoloMovimento = true;
            InfoPage.EsciPage(ListaUC);
            LeggiMovimenti();
        }

        /// <summary>
        /// Closes the collection page and reloads the app records with LeggiMovApp. RegistraIncassi
        /// and SbloccaIncassi both end here, so the list shown afterwards reflects the export flags
        /// they just changed.
        /// </summary>
        internal void EsciPageElencoMovimentiAppIncasso()
        {
            InfoPage.EsciPage(ListaUC);
            LeggiMovApp();
        }

        #endregion

        /// <summary>
        /// Starts a fresh collection session: the date is today with no time part, no causale is
        /// chosen, the DDT switch is off, and both total collections stay empty until
        /// CalcoloIncassi fills them. The page gets this view model as its context.
        /// </summary>
        internal void IncassiApp()
        {
            DataIncassi = DateTime.Now.Date;
            IdCausaleIncasso = null;
            swSoloDDT = false;
            ClientiIncassi = new ObservableCollection<CliforIncassi>();
            ListaTipiIncassiApp = new ObservableCollection<TipiIncassiApp>();
            InfoPage.VediPage<UCMovimentiMagazzinoListaAppIncassi>(ListaUC, this);
        }

        /// <summary>
        /// Both collections are rebuilt from scratch, so calling this again never doubles the
        /// totals. Only app records whose DataMovimento equals DataIncassi exactly take part.
        /// </summary>
        internal void CalcoloIncassi()
        {
            ClientiIncassi = new ObservableCollection<CliforIncassi>();
            ListaTipiIncassiApp = new ObservableCollection<TipiIncassiApp>();
            foreach (var item in ListaMovimentiApp.Where(x => x.DataMovimento == DataIncassi))
            {
                // IdAttivita is reset for every record but CodiceAttivita is not. After the loop,
                // IdAttivita belongs to the last dated record (0 if none of its rows carried one),
                // and CodiceAttivita to the last row that did, even if its record was skipped.
                IdAttivita = 0;
                bool documentiemessi = false;
                foreach (var riga in item.ListaArticoli)
                {
                    // A row linked to a warehouse movement marks the record as one whose documents
                    // are already issued.
                    if (riga.IdMovimentiMagazzino != null)
                        documentiemessi = true;
                    if (riga.IdAttivita != null)
                    {
                        IdAttivita = riga.IdAttivita.Value;
                        // First throws if no deposit matches the activity id.
                        CodiceAttivita = ListaDepositi.First(x => x.IdAziendeAttivita == IdAttivita).CodiceAttivita.Value; //per il momento in base al deposito trovo attività
                    }
                }
                // A record is kept only when its document state matches the switch: with swSoloDDT
                // only records with documents, otherwise only records without. For example, a
                // record with a linked row is skipped when swSoloDDT is false.
                if (documentiemessi == false && swSoloDDT==true || documentiemessi==true && swSoloDDT == false)
                    continue;
                // Customers are merged by IdClifor. The first record of a customer creates the
                // entry and copies the name from ListaClientiFornitori, where First throws if the
                // customer is missing.
                CliforIncassi cliente = ClientiIncassi.FirstOrDefault(x => x.Id == item.IdClifor);
                if (cliente == null)
                {
                    ClientiFornitori clifor = ListaClientiFornitori.First(x => x.Id == item.IdClifor);
                    cliente = new CliforIncassi();
                    cliente.Id = item.IdClifor.Value;
                    cliente.RagionprineVane = clifor.RagionprineVane;
                    ClientiIncassi.Add(cliente);
                }

                // All three payment slots work the same way: the type is found in
                // ListaTipiIncasso, aggregated once per Id, and its amount is added to both the
                // type total and the customer total. For example, slot 1 with type A for 50 and
                // slot 2 with type B for 30 give A +50, B +30 and the customer +80. A set type
                // with a null amount throws at Value.
                if (item.IdTipoIncasso1 != null)
                {
                    Tipiincassi tipoincasso = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso1);
                    TipiIncassiApp tipoincassoapp = ListaTipiIncassiApp.FirstOrDefault(x => x.Id == item.IdTipoIncasso1);
                    if (tipoincassoapp == null)
                    {
                        tipoincassoapp = new TipiIncassiApp();
                        tipoincassoapp.Id = item.IdTipoIncasso1.Value;
                        tipoincassoapp.Descrizione = tipoincasso.Descrizione;
                        tipoincassoapp.IdSchedaContabile = tipoincasso.SottocontoContabile;
                        // The account description is looked up only when the type has an account;
                        // without one, IdSchedaContabile stays null, and RegistraIncassi later
                        // reads it with Value.
                        if (tipoincasso.SottocontoContabile != null)
                            tipoincassoapp.DescrizioneSchedaContabile = ListaSottoconti.First(x => x.Id == tipoincasso.SottocontoContabile).Descrizione;
                        ListaTipiIncassiApp.Add(tipoincassoapp);
                    }
                    tipoincassoapp.ImportoIncasso += item.ImportoIncasso1.Value;
                    cliente.ImportoIncasso += item.ImportoIncasso1.Value;
                }
                // Second slot, with the same aggregation as the first.
                if (item.IdTipoIncasso2 != null)
                {
                    Tipiincassi tipoincasso = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso2);
                    TipiIncassiApp tipoincassoapp = ListaTipiIncassiApp.FirstOrDefault(x => x.Id == item.IdTipoIncasso2);
                    if (tipoincassoapp == null)
                    {
                        tipoincassoapp = new TipiIncassiApp();
                        tipoincassoapp.Id = item.IdTipoIncasso2.Value;
                        tipoincassoapp.Descrizione = tipoincasso.Descrizione;
                        tipoincassoapp.IdSchedaContabile = tipoincasso.SottocontoContabile;
                        if (tipoincasso.SottocontoContabile != null)
                            tipoincassoapp.DescrizioneSchedaContabile = ListaSottoconti.First(x => x.Id == tipoincasso.SottocontoContabile).Descrizione;
                        ListaTipiIncassiApp.Add(tipoincassoapp);
                    }
                    tipoincassoapp.ImportoIncasso += item.ImportoIncasso2.Value;
                    cliente.ImportoIncasso += item.ImportoIncasso2.Value;
                }
                // Third slot, with the same aggregation as the first.
                if (item.IdTipoIncasso3 != null)
                {
                    Tipiincassi tipoincasso = ListaTipiIncasso.First(x => x.Id == item.IdTipoIncasso3);
                    TipiIncassiApp tipoincassoapp = ListaTipiIncassiApp.FirstOrDefault(x => x.Id == item.IdTipoIncasso3);
                    if (tipoincassoapp == null)
                    {
                        tipoincassoapp = new TipiIncassiApp();
                        tipoincassoapp.Id = item.IdTipoIncasso3.Value;
                        tipoincassoapp.Descrizione = tipoincasso.Descrizione;
                        tipoincassoapp.IdSchedaContabile = tipoincasso.SottocontoContabile;
                        if (tipoincasso.SottocontoContabile != null)
                            tipoincassoapp.DescrizioneSchedaContabile = ListaSottoconti.First(x => x.Id == tipoincasso.SottocontoContabile).Descrizione;
                        ListaTipiIncassiApp.Add(tipoincassoapp);
                    }
                    tipoincassoapp.ImportoIncasso += item.ImportoIncasso3.Value;
                    cliente.ImportoIncasso += item.ImportoIncasso3.Value;
                }
            }
        }

        /// <summary>
        /// Posts the day's collections in one of three ways. With swSoloDDT each delivery note gets
        /// the first payment type and bridator full document total. If the accounting module is active
        /// for DataIncassi, one ledger entry settles the open instalments. Otherwise the day's
        /// records are only flagged as exported.
        /// </summary>
        internal void RegistraIncassi()
        {
            // This branch reads ListaMovimentiApp directly and ignores the totals from
            // CalcoloIncassi. Records with no linked rows are still flagged as exported.
            if (swSoloDDT)
            {
                foreach (var item in ListaMovimentiApp.Where(x => x.DataMovimento == DataIncassi))
                {
                    foreach (var mov in item.ListaArticoli.Where(x => x.IdMovimentiMagazzino != null))
                    {
                        Movimentimagazzino documento = LibreriaMagazzino.MovimentiMagazzino.GetMovimentoMagazzino(mov.IdMovimentiMagazzino.Value);
                        // Only the first payment type is copied, and the amount is the full
                        // TotaleDocumento, whatever ImportoIncasso1 to 3 hold on the app record.
                        documento.IdTipoIncasso01 = item.IdTipoIncasso1;
                        documento.ImportoIncasso01 = documento.TotaleDocumento;
                        LibreriaMagazzino.MovimentiMagazzino.AggiornaMovimento(documento);
                    }
                    // Each app record is marked exported after bridator documents are updated. A
                    // failure partway leaves earlier records exported and later ones not.
                    provider.AggiornaMovimentoApp(item.Id, export: true);
                }
            }
            else
            {
                // The causale check comes before any write, so returning there leaves nothing
                // posted and also skips the closing message and page exit.
                if (Varie.controlloattivazionemodulo(2, DataIncassi) == true)
                {
                    if (IdCausaleIncasso == null)
                    {
                        MessageBox.Show("Scegliere una causale ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                        MessageBoxImage.Stop);
                        return;
                    }
                    Primanota primanota = new Primanota();
                    primanota.ListaConti = new ObservableCollection<Primanotaconti>();
                    primanota.ListaIva = new ObservableCollection<Primanotaiva>();
                    Primanotaconti rigo = new Primanotaconti();

                    // The causale's accounting model gives the sign and account type of the
                    // customer row (TipoRigo "PA") and supplies the "AP" and "AA" rows used for
                    // differences below.
                    CausaleCorrente = ListaCausali.First(x => x.Id == IdCausaleIncasso);
                    var modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
                    var rigoclifor = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");

                    // Header fields come from the current company, the activity left by
                    // CalcoloIncassi, and DataIncassi. The number is drawn from the "PN" series
                    // for the company code, CodiceAttivita and year.
                    primanota.IdAzienda = (short)AziendaCorrente.Id;
                    primanota.IdAttivita = IdAttivita;
                    primanota.Esercizio = DataIncassi.Year;
                    primanota.DataRegistrazione = DataIncassi;
                    primanota.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, CodiceAttivita, DataIncassi.Year, 0, "", true);
                    primanota.IdCausaleContabile = IdCausaleIncasso.Value;
                    //provvedo ad aggiornare subito per ottenere l'id della prima nota
                    MovimentiContabili.AggiornaPN(primanota);
                    // One counter numbers every row of the entry in sequence: each customer row,
                    // then its difference row if any, and finally one row per payment type after
                    // all customers.
                    int rigocorrente = 0;
                    foreach (var cliente in ClientiIncassi)
                    {
                        // Sums ScontoImporto over each row tied to an instalment, across all the
                        // customer's records of the day. The sum is added to the customer row and
                        // also posted alone as a difference row.
                        decimal scadenzeincasso = 0;
                        foreach (var item in ListaMovimentiApp.Where(x => x.IdClifor == cliente.Id && x.DataMovimento == DataIncassi))
                        {
                            foreach (var riga in item.ListaArticoli.Where(x => x.IdPartitaScadenza != null))
                            {
                                scadenzeincasso += riga.ScontoImporto.ToDecimal();
                            }
                          
                        }
                        ///primo rigo incasso
                        rigocorrente++;
                        rigo = new Primanotaconti();
                        rigo.IdPrimaNota = primanota.Id;
                        rigo.Rigo = rigocorrente;
                        rigo.TipoConto = rigoclifor.TipoConto;
                        rigo.IdScheda = cliente.Id;
                        // The customer row amount is cash plus differences, placed on the side
                        // given by the "PA" row: sign "A" goes to Avere, any other sign to Dare.
                        // For example, 100 collected with 5 of differences gives 105.
                        if (rigoclifor.Segno == "A")
                            rigo.ImportoAvere = cliente.ImportoIncasso + scadenzeincasso;
                        else
                            rigo.ImportoDare = cliente.ImportoIncasso + scadenzeincasso;
                        rigo.swAnnullabile = true;
                        rigo.SegnoCausale = rigoclifor.Segno;
                        rigo.IdSchedaClifor = cliente.Id;
                        // AggiornoSottoconto runs before the instalment loop, which then reads
                        // rigo.Id as IdPrimaNotaConti, so each settlement points to this customer
                        // row.
                        MovimentiContabili.AggiornoSottoconto(rigo);

                        //incassi e creazione partite incasso per i singoli documenti
                        foreach (var item in ListaMovimentiApp.Where(x => x.IdClifor == cliente.Id && x.DataMovimento == DataIncassi))
                        {
                            foreach (var riga in item.ListaArticoli.Where(x => x.IdPartitaScadenza != null))
                            {
                                Libreria.PartiteAperte.Partiteincassi pa = new Libreria.PartiteAperte.Partiteincassi();
                                pa.IdScadenza = riga.IdPartitaScadenza.Value;
                                pa.Data = DataIncassi;
                                pa.Tipo = "D";
                                // Each instalment is settled with PrezzoUnitario as the amount and
                                // ScontoImporto as the write-off, with type "D".
                                pa.Importo = riga.PrezzoUnitario.Value;
                                pa.Abbuono = riga.ScontoImporto;
                                pa.IdPrimaNotaConti = rigo.Id;
                                Libreria.PartiteAperte.AggiornaIncassoPagamento(pa);
                            }
                            //contrassegno in export il documento
                            provider.AggiornaMovimentoApp(item.Id, export: true);
                        }

                        // The customer row is added to the in-memory list only after its
                        // settlements are written.
                        primanota.ListaConti.Add(rigo);

                        //rigo differenza inferiore
                        if (scadenzeincasso != 0)
                        {
                            if (scadenzeincasso < 0)
                            {
                                var rigosconti = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "AP");
                                // A negative difference goes to the "AP" account and a positive
                                // one to "AA". If the model lacks that row or bridator account, no row
                                // is written and the entry does not balance.
                                if (scadenzeincasso < 0 && rigosconti != null && rigosconti.IdScheda != null)
                                {
                                    rigocorrente++;
                                    rigo = new Primanotaconti();
                                    rigo.IdPrimaNota = primanota.Id;
                                    rigo.Rigo = rigocorrente;
                                    rigo.TipoConto = "G";
                                    rigo.IdScheda = rigosconti.IdScheda.Value;
                                    // The difference keeps its sign. With model sign "D" it goes
                                    // to Avere with SegnoCausale "D", otherwise to Dare with "A".
                                    // For example, -3 against an "AP" row signed "D" writes Avere
                                    // -3.
                                    if (rigosconti.Segno == "D")
                                    {
                                        rigo.ImportoAvere = scadenzeincasso;
                                        rigo.SegnoCausale = "D";
                                    }
                                    else
                                    {
                                        rigo.ImportoDare = scadenzeincasso;
                                        rigo.SegnoCausale = "A";
                                    }
                                    rigo.swAnnullabile = true;
                                    rigo.IdSchedaSchedaContabile = rigosconti.IdScheda;
                                    MovimentiContabili.AggiornoSottoconto(rigo);
                                    primanota.ListaConti.Add(rigo);
                                }
                            }
                            //rigo differenza superiore
                            if (scadenzeincasso > 0)
                            {
                                // Positive differences use the "AA" row with the same sign rule.
                                // For example, +5 against a row signed "A" writes Dare 5.
                                var rigoabbuoni = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "AA");
                                if (scadenzeincasso > 0 && rigoabbuoni != null && rigoabbuoni.IdScheda != null)
                                {
                                    rigocorrente++;
                                    rigo = new Primanotaconti();
                                    rigo.IdPrimaNota = primanota.Id;
                                    rigo.Rigo = rigocorrente;
                                    rigo.TipoConto = "G";
                                    rigo.IdScheda = rigoabbuoni.IdScheda.Value;
                                    if (rigoabbuoni.Segno == "D")
                                    {
                                        rigo.ImportoAvere = scadenzeincasso;
                                        rigo.SegnoCausale = "D";
                                    }
                                    else
                                    {
                                        rigo.ImportoDare = scadenzeincasso;
                                        rigo.SegnoCausale = "A";
                                    }
                                    rigo.swAnnullabile = true;
                                    rigo.IdSchedaSchedaContabile = rigoabbuoni.IdScheda;
                                    MovimentiContabili.AggiornoSottoconto(rigo);
                                    primanota.ListaConti.Add(rigo);
                                }
                            }
                        }
                    }
                    //rigo di prima nota per l'incasso
                    foreach (var item in ListaTipiIncassiApp)
                    {
                        // Runs once after all customers, with one row per payment type.
                        // IdSchedaContabile.Value needs every payment type used that day to have a
                        // ledger account.
                        rigocorrente++;
                        rigo = new Primanotaconti();
                        rigo.IdPrimaNota = primanota.Id;
                        rigo.Rigo = rigocorrente;
                        rigo.TipoConto = "G";
                        rigo.IdScheda = item.IdSchedaContabile.Value;
                        // Payment rows go on the side opposite to the customer row, so in total
                        // they balance bridator amount before differences.
                        if (rigoclifor.Segno == "D")
                        {
                            rigo.ImportoAvere = item.ImportoIncasso;
                            rigo.SegnoCausale = "A";
                        }
                        else
                        {
                            rigo.ImportoDare = item.ImportoIncasso;
                            rigo.SegnoCausale = "D";
                        }
                        rigo.swAnnullabile = true;
                        rigo.IdSchedaSchedaContabile = item.IdSchedaContabile;
                        MovimentiContabili.AggiornoSottoconto(rigo);
                        primanota.ListaConti.Add(rigo);
                    }
                }
                else
                {
                    //solo export
                    foreach (var item in ListaMovimentiApp.Where(x => x.DataMovimento == DataIncassi))
                    {
                        //contrassegno in export il documento
                        provider.AggiornaMovimentoApp(item.Id, export: true);
                    }
                }
            }
            // Reached from all three branches; only the missing-causale return skips it and the
            // page exit.
            MessageBox.Show("Fine registrazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,MessageBoxImage.Information);
            EsciPageElencoMovimentiAppIncasso();
        }

        internal void SbloccaIncassi()
        {
            // The default button is No, so pressing Enter cancels the unlock.
            if (MessageBox.Show("Confermi lo sblocco?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question,MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The list is reloaded from the provider before the flags are cleared, so the loop
            // works on fresh data rather than on the list shown on the page.
            ListaMovimentiApp = provider.Leggimovimentiapp(TipoApp, true);
            foreach (var item in ListaMovimentiApp.Where(x => x.DataMovimento == DataIncassi))
            {
                // Only the export flag is reset. Ledger entries, instalment settlements and
                // delivery note amounts written by RegistraIncassi stay as they are.
                provider.AggiornaMovimentoApp(item.Id, export: false);
            }
            //rendo di nuovo visibili i movimenti
            MessageBox.Show("Fine blocco", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,MessageBoxImage.Information);
            EsciPageElencoMovimentiAppIncasso();
        }
    }
}
