/*
 * Builds and shows a cancellation report in one of two layouts, chosen by
 * TipoStampaCancellazione.Codice. For any code other than "A", it loads cancelled bookings through
 * provider.GetPrenotazioni with the view model's current filters, fills in missing cancellation
 * dates, and drops reasons that are not ticked or fall outside the cancellation date range. It
 * then totals bookings per reason, optionally with values or agency deposits, and prints one of
 * two rdlc files. For "A", it loads cancelled, "CO" and "CK" bookings, groups them per customer
 * with counts, room nights, percentages and lead-time buckets, and prints a per-agency report. The
 * valuation path writes the shared ItemCorrente and ListaComponentiCalcolo properties, and
 * ElencoAcconti() forwards to its three-argument overload.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Prenotazioni.Model;
using Prenotazioni.DataAccess;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using System.Collections.ObjectModel;
using LibreriaModelStampe;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;
using System.ComponentModel.DataAnnotations;
using MenuItem = Controlli.MenuItem;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region ElencoCancellazioni
        internal void ElencoCancellazioni()
        {
            // The wait cursor is set here and reset to the arrow after the report dialog closes.
            Mouse.OverrideCursor = Cursors.Wait;

            if (TipoStampaCancellazione.Codice != "A")
            {


                // The state filter is rebuilt with only "CA" ticked, so the query returns
                // cancelled bookings whatever states the user picked.
                ObservableCollection<Tabelle> ListaStatoFiltroLoc = new ObservableCollection<Tabelle>(ListaStatoFiltro);
                foreach (var item in ListaStatoFiltroLoc)
                {
                    item.Selezionato = false;
                    if (item.Codice == "CA")
                        item.Selezionato = true;
                }

                // The same filters the user set on screen are passed, with the local state list in
                // place of ListaStatoFiltro.
                ObservableCollection<Model.Prenotazioni> ListaPrenotazioni = provider.GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro,
                            MercatoFiltro, CanaleFiltro, ListaStatoFiltroLoc, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, TipologiaFiltro
                            , RisorsaFiltro, IntermediarioFiltro, PackageFiltro);

                // A booking with no cancellation date takes its last movement date, or its booking
                // date if that is null as well. The range filter and the newest-first ordering
                // below need a date on every booking.
                foreach (var item in ListaPrenotazioni.Where(x => x.DataCancellazione == null))
                {
                    if (item.DataUltimaMovimentazione != null)
                        item.DataCancellazione = item.DataUltimaMovimentazione;
                    else
                        item.DataCancellazione = item.DataPrenotazione;
                }


                // Each reason left unticked removes bridator bookings. Unticking "RC" also removes
                // bookings with a null or empty reason, because those are counted under "RC"
                // further down.
                foreach (var item in ListaTipiCancellazione)
                {
                    if (!item.Selezionato)
                    {
                        if (item.Codice != "RC")
                            ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.Where(x => x.TipoMotivoCancellazione != item.Codice));
                        else
                            ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.Where(x => x.TipoMotivoCancellazione != null && x.TipoMotivoCancellazione != "" && x.TipoMotivoCancellazione != item.Codice));
                    }
                }

                List<ParametriReport> listaParam = new List<ParametriReport>();
                string Struttura = string.Empty;
                // The report header shows the only structure when there is just one. Otherwise it
                // shows "Tutte" when no structure is filtered, or the filtered structure's
                // description.
                if (ListaStruttureRicettive.Count == 1)
                    Struttura = ListaStruttureRicettive.First().Descrizione;
                else
                {
                    if (IdStrutturaRicettivaFiltro == null)
                        Struttura = "Tutte";
                    else
                        Struttura = ListaStruttureRicettiveFiltro.FirstOrDefault(x => x.Id == IdStrutturaRicettivaFiltro).Descrizione;
                }
                // Dates are compared without time, so both ends are inclusive. For example, with
                // 01/03 to 31/03, a cancellation at 31/03 18:00 is kept. DataFineCancellazioni is
                // read with .Value, so it has to be set whenever the start date is set.
                if (DataInizioCancellazioni != null)
                    ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.Where(x => x.DataCancellazione != null && x.DataCancellazione.Value.Date >= DataInizioCancellazioni.Value.Date && x.DataCancellazione.Value.Date <= DataFineCancellazioni.Value.Date).OrderByDescending(o => o.DataCancellazione));
                else
                    ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.OrderByDescending(o => o.DataCancellazione));

                // One totals row per reason, in the order of ListaTipiCancellazione. Every reason
                // code found on the bookings, and "RC" itself, must be in that list, or the First
                // lookups below throw.
                var Lista = new ObservableCollection<Model.TotaliCancellazione>();
                foreach (Tabelle tb in ListaTipiCancellazione)
                    Lista.Add(new Model.TotaliCancellazione() { Codice = tb.Codice, Descrizione = tb.Descrizione });
                foreach (var item in ListaPrenotazioni)
                {
                    // DescrizioneStato is reused to carry the reason's description for the report,
                    // and stays empty when there is no reason.
                    item.DescrizioneStato = string.Empty;
                    if (!string.IsNullOrEmpty(item.TipoMotivoCancellazione) )
                        item.DescrizioneStato = ListaTipiCancellazione.First(x => x.Codice == item.TipoMotivoCancellazione).Descrizione;

                    string Codice = item.TipoMotivoCancellazione;
                    if (string.IsNullOrEmpty(Codice))
                        Codice = "RC";
                    var tc = Lista.First(x => x.Codice == Codice);
                    // tc is kept for this booking so that its value can be added to the same
                    // reason row further down.
                    tc.Valore++;

                    if (TipoStampaCancellazione.Codice == "N")
                    {
                        // For the deposit report the booking is reloaded, so that bridator full list of
                        // deposits can be summed into AccontoTrattenutoAgenzia.
                        Model.Prenotazioni pren = provider.GetPrenotazioneById(item.Id);
                        if (pren != null)
                            item.AccontoTrattenutoAgenzia = pren.ListaAcconti.Sum(x => x.Importo);
                    }
                    else
                    {
                        // Valuation only runs when swValorizzazioneCancellazioni is set. Otherwise
                        // ValoreImporto is left untouched and the reason rows carry counts only.
                        if (swValorizzazioneCancellazioni)
                        {
                            Decimal TotaleCamerePren = 0;
                            Decimal TotaleSpeseAccessorie = 0;

                            Model.Prenotazioni p = provider.GetPrenotazioneById(item.Id);
                            if (p != null)
                            {
                                // The reloaded booking becomes ItemCorrente and the component list
                                // starts empty. EffettuaEntrataOspiti and EffettuaForfait are then
                                // called, and the charges read back from ListaComponentiCalcolo
                                // give the total.
                                ItemCorrente = p;
                                ListaComponentiCalcolo = new ObservableCollection<Model.Prenotazionicomponenti>();
                                // A booking in state "EA" gets one starting component with an
                                // empty charge list before any guests are entered.
                                if (p.Stato == "EA")
                                    ListaComponentiCalcolo.Add(new Model.Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Model.Addebiti>() });

                                var ListaCamereCalc = new ObservableCollection<Model.Prenotazionirisorse>();
                                foreach (Model.Prenotazionidettaglio itemd in p.ListaDettaglio)
                                {
                                    DateTime DataPartenza = itemd.DataPartenza.AddDays(-1);
                                    DateTime DataArrivo = itemd.DataArrivo;
                                    int diff = DataPartenza.Subtract(DataArrivo).Days + 1;

                                    // Guests are entered once for each room that starts on the
                                    // detail's arrival date or has no start date.
                                    foreach (var rst in itemd.ListaCamere.Where(x => (x.DataInizio != null && x.DataInizio == itemd.DataArrivo) || x.DataInizio == null))
                                        EffettuaEntrataOspiti(itemd, rst.NumeroOspiti);

                                    foreach (var item8 in itemd.ListaTipologie)
                                    {
                                        if (!item8.NumeroOspiti.IsNullOrZero())
                                        {
                                            // A room type's guests are split evenly across its
                                            // quantity by integer division. For example, 5 guests
                                            // over 2 rooms gives 2 per room, entered twice.
                                            for (int i = 0; i < item8.Quantita; i++)
                                            {
                                                int ospiti = item8.NumeroOspiti.Value / item8.Quantita;
                                                EffettuaEntrataOspiti(itemd, ospiti);
                                            }
                                        }
                                    }

                                    // Only charges of type "F" are entered as forfaits.
                                    foreach (var rst in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                        EffettuaForfait(itemd, rst);
                                }

                                foreach (var itemd in ListaComponentiCalcolo)
                                {
                                    foreach (var addeb in itemd.ListaAddebiti)
                                    {
                                        // A quantity of 0 is treated as 1, so the charge counts
                                        // once at bridator net value.
                                        Decimal totaleAddebito = addeb.Valore - addeb.Sconto;
                                        if (addeb.Quantita != 0)
                                            totaleAddebito = totaleAddebito * addeb.Quantita;
                                        // For example, Valore 100, Sconto 10 and Quantita 3 give
                                        // 270. Services of type "A" go to accessory costs, and
                                        // every other type goes to room costs.
                                        if (addeb.Servizio.htlTipoServizio == "A")
                                            TotaleSpeseAccessorie = TotaleSpeseAccessorie + totaleAddebito;
                                        else
                                            TotaleCamerePren = TotaleCamerePren + totaleAddebito;
                                    }
                                }
                            }
                            // When the booking cannot be found, the value is 0 but the booking
                            // still counts under bridator reason.
                            item.ValoreImporto = TotaleCamerePren + TotaleSpeseAccessorie;
                            // The reason row gathers the sum of the values of all its bookings.
                            tc.ValoreImporto = tc.ValoreImporto + TotaleCamerePren + TotaleSpeseAccessorie;
                        }
                    }
                }

                string Rdlc = "ElencoCancellazioni.rdlc";
                if (TipoStampaCancellazione.Codice == "N")
                {
                    // The deposit layout keeps only bookings with a non-null, non-zero deposit, so
                    // this filter runs after the loop that fills AccontoTrattenutoAgenzia.
                    ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.Where(x => x.AccontoTrattenutoAgenzia != null && x.AccontoTrattenutoAgenzia != 0));
                    Rdlc = "ElencoCancellazioniAcconti.rdlc";
                }
                // Dates are printed as dd/MM/yyyy. A null date or DateTime.MinValue prints as an
                // empty string.
                listaParam.Add(new ParametriReport() { Nome = "DallaData", Valore = (DataInizioFiltro != null && DataInizioFiltro != DateTime.MinValue ? DataInizioFiltro.Value.ToString("dd/MM/yyyy") : string.Empty) });
                listaParam.Add(new ParametriReport() { Nome = "AllaData", Valore = (DataFineFiltro != null && DataFineFiltro != DateTime.MinValue ? DataFineFiltro.Value.ToString("dd/MM/yyyy") : string.Empty) });
                listaParam.Add(new ParametriReport() { Nome = "Struttura", Valore = Struttura });
                listaParam.Add(new ParametriReport() { Nome = "DallaDataCancellazione", Valore = (DataInizioCancellazioni != null && DataInizioCancellazioni != DateTime.MinValue ? DataInizioCancellazioni.Value.ToString("dd/MM/yyyy") : string.Empty) });
                listaParam.Add(new ParametriReport() { Nome = "AllaDataCancellazione", Valore = (DataFineCancellazioni != null && DataFineCancellazioni != DateTime.MinValue ? DataFineCancellazioni.Value.ToString("dd/MM/yyyy") : string.Empty) });
                // The bookings are always the first data source. The per-reason totals are added
                // as the second source only for layouts other than the deposit one.
                var viewModel = new ObservableCollection<object>();
                viewModel.Add(ListaPrenotazioni);
                if (TipoStampaCancellazione.Codice != "N")
                    viewModel.Add(Lista);
                ElsatixRepo print = new ElsatixRepo("Prenotazioni", viewModel, Rdlc, listaParam, true);
                print.ShowDialog();
            }
            else
            {
                // The per-agency report ticks the "CA", "CO" and "CK" states, so cancellations can
                // be compared with the other bookings of the same customer.
                ObservableCollection<Tabelle> ListaStatoFiltroLoc = new ObservableCollection<Tabelle>(ListaStatoFiltro);
                foreach (var item in ListaStatoFiltroLoc)
                {
                    item.Selezionato = false;
                    if (item.Codice == "CA" || item.Codice == "CO"|| item.Codice == "CK")
                        item.Selezionato = true;
                }
                ObservableCollection<Model.Prenotazioni> ListaPrenotazioni = provider.GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro,
                            MercatoFiltro, CanaleFiltro, ListaStatoFiltroLoc, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, TipologiaFiltro
                            , RisorsaFiltro, IntermediarioFiltro, PackageFiltro);
                // Only cancelled bookings get a fallback cancellation date. The others are never
                // read for one below.
                foreach (var item in ListaPrenotazioni.Where(x => x.DataCancellazione == null && x.Stato == "CA"))
                {
                    if (item.DataUltimaMovimentazione != null)
                        item.DataCancellazione = item.DataUltimaMovimentazione;
                    else
                        item.DataCancellazione = item.DataPrenotazione;
                }
                // Bookings without a customer are dropped. Cancelled bookings are kept only when
                // their reason is "RC" or null, while all "CO" and "CK" bookings are kept.
                ListaPrenotazioni = new ObservableCollection<Model.Prenotazioni>(ListaPrenotazioni.Where(x => x.IdClifor != null && (x.Stato != "CA" || (x.Stato == "CA" && (x.TipoMotivoCancellazione == "RC" || x.TipoMotivoCancellazione == null)))));
                ObservableCollection<Cancellazioni> ListaCancellazioni = new ObservableCollection<Cancellazioni>();
                foreach (var item in ListaPrenotazioni)
                {
                    bool add = true;
                    // A cancelled booking with a voucher is skipped when provider.TrovaModificata
                    // returns true for its customer and voucher. It then counts neither as a
                    // booking nor as a cancellation.
                    if (item.Stato == "CA" && !string.IsNullOrEmpty(item.Voucher))
                    {
                        if (provider.TrovaModificata(item.IdClifor, item.Voucher))
                            add = false;
                    }
                        

                    if (add)
                    {
                        // There is one row per customer. The agency name comes from the cached
                        // ListaClifor, or from the provider when the customer is not cached.
                        Cancellazioni lista1 = ListaCancellazioni.FirstOrDefault(x => x.IdClifor == item.IdClifor);
                        if (lista1 == null)
                        {
                            Clifor c1 = ListaClifor.FirstOrDefault(x => x.Id == item.IdClifor);
                            if (c1 == null)
                                c1 = provider.GetDatiClifor(item.IdClifor);
                            lista1 = new Cancellazioni()
                            {
                                IdClifor = item.IdClifor.Value,
                                Agenzia = c1.RagionprineVane
                            };
                            ListaCancellazioni.Add(lista1);
                        }

                        // Every kept booking raises the customer's booking count and room nights,
                        // whatever its state.
                        lista1.NumeroPrenotazioni++;
                        lista1.RoomNights += item.RoomNights;
                        if (item.Stato == "CA")
                        {
                            lista1.NumeroCancellazioni++;
                            lista1.RoomNightsCancellazioni += item.RoomNights;
                            // The lead time is the days from cancellation to the booking's start.
                            // For example, cancelling on the 15th for a stay starting on the 20th
                            // gives 5, and the average is the running sum divided by the number of
                            // cancellations.
                            int diffGiorni = item.DataInizio.Subtract(item.DataCancellazione.Value).Days;
                            lista1.GiorniAnticipoCancellazione = lista1.GiorniAnticipoCancellazione + diffGiorni;
                            lista1.MediaGiorniCancellazione = Math.Round((decimal)lista1.GiorniAnticipoCancellazione / lista1.NumeroCancellazioni,2);

                            // Lead times fall into the buckets up to 3, 4 to 7, 8 to 14 and over
                            // 14 days. A negative lead time lands in the first bucket.
                            if (diffGiorni <= 3)
                                lista1.GiorniCancellazione3++;
                            else if (diffGiorni <= 7)
                                lista1.GiorniCancellazione7++;
                            else if (diffGiorni <= 14)
                                lista1.GiorniCancellazione14++;
                            else
                                lista1.GiorniCancellazioneOltre++;
                        }
                        // The percentages are recomputed after each booking, so the last booking
                        // of a customer leaves the final values. For example, 2 cancellations out
                        // of 8 bookings gives 25.00. The booking count is at least 1 here, and
                        // zero room nights leave the room-night percentage unchanged.
                        lista1.PercentualeCancellazioni = Math.Round((decimal)lista1.NumeroCancellazioni * 100 / lista1.NumeroPrenotazioni, 2);
                        if (lista1.RoomNights != 0)
                            lista1.PercentualeCancellazioneRoomNights = Math.Round((decimal)lista1.RoomNightsCancellazioni * 100 / lista1.RoomNights, 2);
                    }
                }

               
                List<ParametriReport> listaParam = new List<ParametriReport>();
                string Struttura = string.Empty;
                if (ListaStruttureRicettive.Count == 1)
                    Struttura = ListaStruttureRicettive.First().Descrizione;
                else
                {
                    if (IdStrutturaRicettivaFiltro == null)
                        Struttura = "Tutte";
                    else
                        Struttura = ListaStruttureRicettiveFiltro.FirstOrDefault(x => x.Id == IdStrutturaRicettivaFiltro).Descrizione;
                }
                listaParam.Add(new ParametriReport() { Nome = "DallaData", Valore = (DataInizioFiltro != null && DataInizioFiltro != DateTime.MinValue ? DataInizioFiltro.Value.ToString("dd/MM/yyyy") : string.Empty) });
                listaParam.Add(new ParametriReport() { Nome = "AllaData", Valore = (DataFineFiltro != null && DataFineFiltro != DateTime.MinValue ? DataFineFiltro.Value.ToString("dd/MM/yyyy") : string.Empty) });
                listaParam.Add(new ParametriReport() { Nome = "Struttura", Valore = Struttura });
                // This report gets only the booking period and structure parameters, with no
                // cancellation-date range.
                ElsatixRepo print = new ElsatixRepo("Prenotazioni", ListaCancellazioni, "ElencoCancellazioniAgenzie.rdlc", listaParam);
                print.ShowDialog();
            }
            Mouse.OverrideCursor = Cursors.Arrow;
        
        }
        #endregion

        #region ElencoAcconti
        internal void ElencoAcconti()
        {
            // Delegates with an empty string, 0 and false as the overload's arguments.
            ElencoAcconti("", 0, false);
        }
        #endregion

    }
}
