/*
 * Splits a bill into two accounts: detail lines are inserted, removed and reordered in ListaConto1
 * or ListaConto2, depending on which account is active. CassaDettaglioCorrente holds the line
 * being edited, and swAbilitaDettaglio enables its editor. InserisciDettaglio opens a blank line
 * at a position, and AggiornaDettaglio then files it into the active list and recomputes totals.
 * Every list keeps Ordine values running from 1 to its count without gaps, which the move checks
 * rely on. AggiornaManipolazione turns the two lists into Cassa documents, and GestioneNonPagato
 * opens a dialog for choosing who pays an unpaid amount.
 */
using System;

using System.ComponentModel;
using Conto.Model;
using Libreria;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using System.Collections.Generic;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Files the current line into the active account, shifting positions to make room, then
        /// closes the editor and refreshes totals.
        /// </summary>
        internal void AggiornaDettaglio()
        {
            // Quantity forced onto a service line that has none, so bridator value is never computed
            // from a zero or missing quantity.
            decimal qtaper = 1;
            if (CassaDettaglioCorrente == null) return;
            // A line with neither a service nor a description is treated as empty and left
            // unsaved, with the editor still open.
            if (CassaDettaglioCorrente.Servizio == null && String.IsNullOrEmpty(CassaDettaglioCorrente.Descrizione)) return;
            if (CassaDettaglioCorrente.Servizio != null && CassaDettaglioCorrente.Quantita.IsNullOrZero()) CassaDettaglioCorrente.Quantita = qtaper;
            if(contoattivo == 1)
            {
                // A line already in the list is an edited existing line, so only the reset and the
                // totals below apply to it.
                if(ListaConto1.IndexOf(CassaDettaglioCorrente) == -1)
                {
                    // On a position clash the new line takes that slot. For example, with orders
                    // 1,2,3 and a new line at 2, the old 2 and 3 become 3 and 4.
                    if(ListaConto1.FirstOrDefault(x => x.Ordine == CassaDettaglioCorrente.Ordine) != null)
                    {
                        foreach(Cassadettaglio add in ListaConto1.Where(x => x.Ordine >= CassaDettaglioCorrente.Ordine))
                        {
                            add.Ordine++;
                        }
                    }
                    ListaConto1.Add(CassaDettaglioCorrente);
                    // Changing Ordine does not move items inside an ObservableCollection, so a
                    // freshly sorted collection replaces the old one.
                    ListaConto1 = new ObservableCollection<Cassadettaglio>(ListaConto1.OrderBy(x => x.Ordine));
                }
            }
            else
            {
                if (ListaConto2.IndexOf(CassaDettaglioCorrente) == -1)
                {
                    if (ListaConto2.FirstOrDefault(x => x.Ordine == CassaDettaglioCorrente.Ordine) != null)
                    {
                        foreach (Cassadettaglio add in ListaConto2.Where(x => x.Ordine >= CassaDettaglioCorrente.Ordine))
                        {
                            add.Ordine++;
                        }
                    }
                    ListaConto2.Add(CassaDettaglioCorrente);
                    ListaConto2 = new ObservableCollection<Cassadettaglio>(ListaConto2.OrderBy(x => x.Ordine));
                }
            }
            swAbilitaDettaglio = false;
            CassaDettaglioCorrente = null;
            AggiornaTotali();
        }

        /// <summary>
        /// Each account total is its line values plus its tourist tax amount. DifferenzaConti is
        /// the original bill's TotaleComplessivo minus both account totals, which is the part not
        /// yet assigned to either account.
        /// </summary>
        internal void AggiornaTotali()
        {
            TotaleDocumento1 = ListaConto1.Sum(x => x.Valore);
            TotaleDocumento1 = TotaleDocumento1.AggiungiValore(ImportoTaxSogg1);
            TotaleDocumento2 = ListaConto2.Sum(x => x.Valore);
            TotaleDocumento2 = TotaleDocumento2.AggiungiValore(ImportoTaxSogg2);
            DifferenzaConti = CassaCorrente.TotaleComplessivo.SottraiValore(TotaleDocumento1);
            DifferenzaConti = DifferenzaConti.SottraiValore(TotaleDocumento2);
        }

        /// <summary>
        /// Removes the current line from the active account and closes the gap in positions.
        /// </summary>
        internal void CancellaDettaglio()
        {
            short ordine;
            // Lines of type "R" stay, because deleting them would lose the link to an unvalued
            // receipt.
            if (CassaDettaglioCorrente.Tipo == "R")
            {
                MessageBox.Show("Impossibile cancellare questo rigo in quanto si perderebbe il riferimento alla ricevuta non valorizzata!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            else
            {
                // The position is read before removal so that the lines after it can be
                // renumbered. For example, removing 2 from 1..4 turns 3 and 4 into 2 and 3.
                ordine = (short)CassaDettaglioCorrente.Ordine;
                if(ContoAttivo == 1)
                {
                    if (ListaConto1.IndexOf(CassaDettaglioCorrente) != -1) ListaConto1.Remove(CassaDettaglioCorrente);
                    foreach (Cassadettaglio add in ListaConto1.Where(x => x.Ordine > ordine))
                    {
                        add.Ordine--;
                    }
                }
                else
                {
                    if (ListaConto2.IndexOf(CassaDettaglioCorrente) != -1) ListaConto2.Remove(CassaDettaglioCorrente);
                    foreach (Cassadettaglio add in ListaConto2.Where(x => x.Ordine > ordine))
                    {
                        add.Ordine--;
                    }
                }
                swAbilitaDettaglio = false;
                CassaDettaglioCorrente = null;
            }
        }

        /// <summary>
        /// Builds the departments offered for the current line's service and picks one, possibly
        /// also setting the unit price from that department's price.
        /// </summary>
        internal void CaricaRepartiServizioManipolazione(Servizi servizio)
        {
            if (CassaDettaglioCorrente == null || CassaDettaglioCorrente.Servizio == null || servizio == null || servizio.Reparti == null) return;
            ListaRepartiManipolazione = new ObservableCollection<Reparti>();
            foreach (Servizireparti item in servizio.Reparti)
            {
                // Only links for the current facility are kept. First throws if ListaReparti lacks
                // a linked department id.
                if (item.IdStrutturaRicettiva == StrutturaCorrente.Id) ListaRepartiManipolazione.Add(ListaReparti.First(x => x.Id == item.IdReparto));
            }
            Reparti reparto = null;
            switch (servizio.htlTipoServizio)
            {
                case "A":
                    // For service type "A", the department with TipoProduzione 1 is added and
                    // always chosen, whatever the line had before.
                    reparto = ListaReparti.First(x => x.TipoProduzione == 1);
                    ListaRepartiManipolazione.Add(reparto);
                    break;
                default:
                    if(ListaRepartiManipolazione.Count() != 0)
                    {
                        reparto = ListaRepartiManipolazione[0];
                        // The line keeps its own department when it is among the offered ones, and
                        // otherwise the first offered department is used.
                        if (CassaDettaglioCorrente.Reparto != null && ListaRepartiManipolazione.FirstOrDefault(x => x.Id == CassaDettaglioCorrente.Reparto.Id) != null) reparto = CassaDettaglioCorrente.Reparto;
                        if(CassaDettaglioCorrente.Servizio.Reparti.FirstOrDefault(x => x.IdReparto == reparto.Id) != null)
                        {
                            if (!CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id).Prezzo.IsNullOrZero())
                            {
                                // The price is only filled in while the line has no value, so a
                                // value already entered is not overwritten.
                                if (CassaDettaglioCorrente.Valore.IsNullOrZero()) CassaDettaglioCorrente.ValoreUnitario = CassaDettaglioCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id).Prezzo;
                            }
                        }
                    }
                    break;
            }
            // When no department was found, reparto is null and the line's department is cleared.
            if (reparto == null || CassaDettaglioCorrente.Reparto == null || CassaDettaglioCorrente.Reparto.Id != reparto.Id) CassaDettaglioCorrente.Reparto = reparto;
        }

        /// <summary>
        /// Nothing is added to a list here. AggiornaDettaglio files the line once it is confirmed.
        /// </summary>
        internal void InserisciDettaglio(short ordine)
        {
            CassaDettaglioCorrente = new Cassadettaglio();
            CassaDettaglioCorrente.Ordine = ordine;
            swAbilitaDettaglio = true;
        }

        /// <summary>
        /// Swaps a line with its neighbour by exchanging Ordine values. "S" moves it up and "G"
        /// moves it down, and any other direction only re-sorts the list.
        /// </summary>
        internal void SpostaDettaglio(short ordine, string verso)
        {
            Cassadettaglio source, dest;
            if(ContoAttivo == 1)
            {
                // First throws if no line has this position.
                source = ListaConto1.First(x => x.Ordine == ordine);
                switch (verso)
                {
                    case "S": // Sposta su, controllo che non sia il primo ...
                        if (ordine == 1) return;
                        dest = ListaConto1.First(x => x.Ordine == ordine -1);
                        dest.Ordine++;
                        source.Ordine--;
                        break;
                    case "G": // Sposta giù, controllo che non sia l'ultimo
                        if (ordine == ListaConto1.Count) return;
                        dest = ListaConto1.First(x => x.Ordine == ordine+1);
                        dest.Ordine--;
                        source.Ordine++;
                        break;
                    default: break;
                }
                ListaConto1 = new ObservableCollection<Cassadettaglio>(ListaConto1.OrderBy(x => x.Ordine));
            }
            else
            {
                source = ListaConto2.First(x => x.Ordine == ordine);
                switch (verso)
                {
                    case "S": // Sposta su, controllo che non sia il primo ...
                        if (ordine == 1) return;
                        dest = ListaConto2.First(x => x.Ordine == ordine - 1);
                        dest.Ordine++;
                        source.Ordine--;
                        break;
                    case "G": // Sposta giù, controllo che non sia l'ultimo
                        if (ordine == ListaConto2.Count) return;
                        dest = ListaConto2.First(x => x.Ordine == ordine + 1);
                        dest.Ordine--;
                        source.Ordine++;
                        break;
                    default: break;
                }
                ListaConto2 = new ObservableCollection<Cassadettaglio>(ListaConto2.OrderBy(x => x.Ordine));
            }
        }

        /// <summary>
        /// Commits the split. Account 1 is written into CassaCorrente, and a non-empty account 2
        /// becomes a new Cassa appended to ListaCassa.
        /// </summary>
        internal void AggiornaManipolazione()
        {
            CassaCorrente.TipoCalcolo = "Z";
            if(ListaConto2.Count() != 0)
            {
                Cassa cassa = CassaCorrente.Clone() as Cassa;
                // The new account number is one past the current count of bills, for example 2
                // when one bill exists.
                cassa.Conto = (byte)(ListaCassa.Count() + 1);
                // Down payment, deposit, advances and charges are cleared on the copy, so they
                // stay with the first account only.
                cassa.Acconto = null;
                cassa.CaparraDeposito = null;
                cassa.ListaAcconti = new ObservableCollection<Cassaacconti>();
                cassa.ListaAddebiti = new ObservableCollection<Addebiti>();
                PreparaContiManipolati(cassa, ListaConto2, ImportoTaxSogg2);
                ListaCassa.Add(cassa);
            }
            PreparaContiManipolati(CassaCorrente, ListaConto1, ImportoTaxSogg1);
            // The page is closed before GestioneDocumento takes over the updated first account.
            InfoPage.EsciPage(ListaUC);
            GestioneDocumento(CassaCorrente);
        }

        private void PreparaContiManipolati(Cassa cassa, ObservableCollection<Cassadettaglio> listaDettagli, decimal? importoTaxSogg)
        {
            cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>(listaDettagli);
            cassa.TassaSoggiorno = importoTaxSogg;
            cassa.TotaleComplessivo = listaDettagli.Sum(x => x.Valore);
            cassa.TotaleComplessivo = cassa.TotaleComplessivo.AggiungiValore(cassa.TassaSoggiorno);
            cassa.TotaleDocumento = cassa.TotaleComplessivo;
            // The deductions apply only when the total is non-null. Each one is skipped when its
            // own field is null.
            if(cassa.TotaleComplessivo != null)
            {
                if (cassa.Sconto != null) cassa.TotaleDocumento = cassa.TotaleDocumento - cassa.Sconto;
                if (cassa.Acconto != null) cassa.TotaleDocumento = cassa.TotaleDocumento - cassa.Acconto;
                cassa.NettoAPagare = cassa.TotaleDocumento;
                if (cassa.CaparraDeposito != null) cassa.NettoAPagare = cassa.NettoAPagare - cassa.CaparraDeposito;
                if (cassa.ScontoCassa != null) cassa.NettoAPagare = cassa.NettoAPagare - cassa.ScontoCassa;
                if (cassa.CorrispettivoNonPagato != null) cassa.NettoAPagare = cassa.NettoAPagare - cassa.CorrispettivoNonPagato;
            }
        }

        /// <summary>
        /// Runs only for documents of type "RF" that are not already marked "A". It is refused once
        /// a receipt number exists, because the receipt has been printed.
        /// </summary>
        internal void GestioneNonPagato()
        {
            if (CassaCorrente.Addebito == "A" || CassaCorrente.TipoDocumento != "RF") return;
            if (!CassaCorrente.NumeroScontrino.IsNullOrZero())
            {
                MessageBox.Show("ATTENZIONE! Scontrino già stampato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            AddebitoCorrente = new Addebiti();
            ListaDestinatariPaganti = new ObservableCollection<Destinatari>(ListaDestinatari);
            // Payers offered are all recipients except those already on the account.
            foreach (Destinatari item in ListaDestinatariConto) ListaDestinatariPaganti.Remove(item);
            // The dialog receives this view model and is shown modally, so execution waits until
            // it closes.
            WPFPagante = new WPFComponentePagante(this);
            WPFPagante.ShowDialog();
        }
    }
}
