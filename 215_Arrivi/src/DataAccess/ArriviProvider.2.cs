/*
 * Builds the list of bookings arriving on a given date for the arrivals view. A single database
 * query loads candidate bookings with their details, joined charges and deposits. Each booking is
 * then filtered in memory and expanded through GetDatiPrenotazione, with tariff, board code and
 * deposit total filled in. When InfoGlobali.LicenzaUso is "877", each row's ImportoComplessivo is
 * then accumulated through a PrenotazioniVVM. The rows come back sorted by description and
 * progressive number.
 */
using Arrivi.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Libreria.ViewModel;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;

namespace Arrivi.DataAccess
{
    public partial class ArriviProvider
    {
        /// <summary>
        /// Returns the bookings that have a detail arriving exactly on DataArriviFiltro and pass
        /// every filter. For idstruttura, and for any filter object that is null or has Id 0, that
        /// filter is not applied. ListaStatoFiltro decides which states are kept and also supplies
        /// each row's state description.
        /// </summary>
        internal ObservableCollection<Arrivi.Model.Prenotazioni> GetPrenotazioni(int idstruttura, DateTime DataArriviFiltro, string DescrizioneFiltro, Clifor? CliforFiltro,
            Anagrafica? ReferenteFiltro, Canali? MercatoFiltro, Canali? CanaleFiltro, ObservableCollection<Tabelle> ListaStatoFiltro)
        {
            ObservableCollection<Arrivi.Model.Prenotazioni> lres = new ObservableCollection<Arrivi.Model.Prenotazioni>();

            lres.Clear();
            // The context stays open for the whole loop, because the board-code query further down
            // runs once per accepted booking.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Bookings in states CA, CC and EA are excluded here, and DataArrivo is compared
                // for exact equality. Each booking is loaded with its details, each detail's
                // charges paired with their article, and the deposits linked by booking Id.
                // AsNoTracking keeps the entities out of the change tracker.
                var lista = DNROC.prenotazioni
                    .Where(x => (idstruttura == 0 || x.IdStrutturaRicettiva == idstruttura) && x.Stato != "CA" && x.Stato != "CC" && x.Stato != "EA" && x.prenotazionidettaglio.FirstOrDefault(y => y.DataArrivo == DataArriviFiltro) != null)
                    .Select(Tpren => new { prenotazione = Tpren, dettagli = Tpren.prenotazionidettaglio.Select(Tdettaglio => new { dettaglio = Tdettaglio, addebiti = DNROC.prenotazioniaddebiti.Join(DNROC.articoli, Taddebito => Taddebito.IdServizio, Tarticoli => Tarticoli.Id, (Taddebito, Tarticoli) => new { Taddebito, Tarticoli}).Where(x => x.Taddebito.IdPrenotazioniDettaglio == Tdettaglio.Id).Select(x => new { addebito = x.Taddebito, servizio = x.Tarticoli }).ToList() }).ToList(), acconti = DNROC.cassaacconti.Where(Tacconto => Tacconto.IdPrenotazione == Tpren.Id).ToList() })
                    .AsNoTracking()
                    .ToList();

                foreach (var item in lista)
                {
                    Libreria.Model.prenotazioni prenotazione = item.prenotazione;
                    bool lvalore = true;
                    // The description match ignores case by upper-casing both sides, so "ros"
                    // matches "Rossi".
                    if (!string.IsNullOrEmpty(DescrizioneFiltro) && !prenotazione.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper())) lvalore = false;
                    // Every check below can only clear lvalore, so a booking is kept only if it
                    // passes them all.
                    if (ReferenteFiltro != null && ReferenteFiltro.Id != 0 && prenotazione.IdAnagrafica != ReferenteFiltro.Id) lvalore = false;
                    if (MercatoFiltro != null && MercatoFiltro.Id != 0 && prenotazione.IdMercato != MercatoFiltro.Id) lvalore = false;
                    if (CanaleFiltro != null && CanaleFiltro.Id != 0 && prenotazione.IdCanale != CanaleFiltro.Id) lvalore = false;
                    if (CliforFiltro != null && CliforFiltro.Id != 0 && prenotazione.IdClifor != CliforFiltro.Id) lvalore = false;
                    // Every stato must appear in ListaStatoFiltro: First throws if a booking's
                    // stato has no matching code. A booking passes only if bridator state is ticked.
                    if (ListaStatoFiltro.First(x => x.Codice == prenotazione.Stato).Selezionato == false) lvalore = false;

                    if (lvalore)
                    {
                        // Builds the full row from the database for this booking and date.
                        Arrivi.Model.Prenotazioni lpren = GetDatiPrenotazione(prenotazione.Id, DataArriviFiltro);

                        // Repeats the state lookup to copy its description onto the row.
                        lpren.DescrizioneStato = ListaStatoFiltro.First(x => x.Codice == prenotazione.Stato).Descrizione;

                        // Only rows with a non-zero room count go into the result, but the steps
                        // below still fill in the row either way.
                        if (lpren.TotaleCamere != 0) lres.Add(lpren);

                        // A tariff is shown only when the booking has exactly one detail and that
                        // detail carries a charge whose article has service type "A".
                        if (item.dettagli.Count() == 1 && item.dettagli.First().addebiti.FirstOrDefault(x => x.servizio.htlTipoServizio == "A") != null)
                        {
                            var ldatiAlloggio = item.dettagli.First().addebiti.First(x => x.servizio.htlTipoServizio == "A");

                            // When the charge's own Addebito field is "A", Tariffa and
                            // swTariffaPersona are left as GetDatiPrenotazione set them.
                            if (ldatiAlloggio.addebito.Addebito != "A")
                            {
                                lpren.Tariffa = ldatiAlloggio.addebito.Valore;
                                lpren.swTariffaPersona = ldatiAlloggio.servizio.htlswAddebitoPersona;
                            }
                        }

                        // Reads the board code from the first detail's type-"A" charges, taking
                        // the earliest DataInizio and the lowest Id on ties. The result is null
                        // when there are none.
                        lpren.Arrangiamento = DNROC.prenotazioniaddebiti.Join(DNROC.articoli, Tprenadd => Tprenadd.IdServizio, Tarticoli => Tarticoli.Id, (Tprenadd, Tarticoli) => new { Tprenadd, Tarticoli })
                            .Where(x => x.Tprenadd.IdPrenotazioniDettaglio == item.dettagli.FirstOrDefault().dettaglio.Id)
                            .Where(x => x.Tarticoli.htlTipoServizio == "A")
                            .OrderBy(x => x.Tprenadd.DataInizio)
                            .ThenBy(x => x.Tprenadd.Id)
                            .Select(x => x.Tarticoli.Codice).FirstOrDefault();

                        // The deposits are already in memory, so an empty list sums to 0.
                        lpren.Acconto = item.acconti.Select(x => x.Importo).Sum();
                    }
                }
            }

            if (InfoGlobali.LicenzaUso == "877")
            {
                // A single provider and view model are reused for every row.
                PrenotazioniProvider lpreprovider = new PrenotazioniProvider();
                PrenotazioniVVM lpreVVM = new PrenotazioniVVM(lpreprovider);

                foreach (var item in lres)
                {
                    // Reloads the booking through the other provider, and rows it cannot find keep
                    // their current total.
                    Prenotazioni.Model.Prenotazioni lpre = lpreprovider.GetPrenotazioneById (item.Id);

                    if (lpre == null) continue;

                    lpreVVM.ItemCorrente = lpre;

                    // A fresh list for each booking, so the sum at the end covers only the calls
                    // made for this booking.
                    lpreVVM.ListaComponentiCalcolo = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();

                    // A booking in state EA starts with one component that has an empty charge
                    // list.
                    if (lpre.Stato == "EA") lpreVVM.ListaComponentiCalcolo.Add( new Prenotazioni.Model.Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Prenotazioni.Model.Addebiti>() });

                    ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> lrisorsecontate = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();

                    foreach (var itemd in lpre.ListaDettaglio)
                    {
                        // The last night is the day before departure. With arrival on the 10th and
                        // departure on the 13th, this gives the 12th, and the line below yields
                        // 12-10+1 = 3 nights.
                        DateTime ldata_da = itemd.DataPartenza.AddDays(-1);
                        DateTime ldata_a = itemd.DataArrivo;
                        bool lvaleresoloarrivo = true;

                        if (lvaleresoloarrivo)
                        {
                            int lnoticontare = (ldata_da.Subtract(ldata_a).Days + 1);

                            // Only rooms with no start date, or a start date equal to the detail's
                            // arrival, register guests.
                            foreach (var itemc in itemd.ListaCamere.Where(x => x.DataInizio is null || x.DataInizio == itemd.DataArrivo))
                            {
                                lpreVVM.EffettuaEntrataOspiti(itemd, itemc.NumeroOspiti);
                            }

                            foreach (var item4 in itemd.ListaTipologie)
                            {
                                if (item4.NumeroOspiti.IsNullOrZero() == false)
                                {
                                    int lOspiti = item4.NumeroOspiti.Value;
                                    int lQuantita = item4.Quantita;

                                    //FACCIO LA QUOTA PER GLI OSPITI DI OGNI TIPOLOGIA CLASSE
                                    for (int i = 0; i < item4.Quantita; i++)
                                    {
                                        // Splits the guests as evenly as possible over the units,
                                        // so the shares always add up to the total. With 5 guests
                                        // and 2 units, the first gets 5/2 = 2 and the second 3/1 =
                                        // 3.
                                        int lquotaOspiti = lOspiti / lQuantita;

                                        lpreVVM.EffettuaEntrataOspiti(itemd, lquotaOspiti);

                                        lOspiti -= lquotaOspiti;

                                        lQuantita -= 1;
                                    }
                                }
                            }

                            // Charges of type "F" go through EffettuaForfait.
                            foreach (var item2 in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                lpreVVM.EffettuaForfait(itemd, item2);
                            }

                            // Charges of type "B" are added straight to the total.
                            foreach (var item3 in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "B"))
                            {
                                decimal lvalore = item3.Valore;

                                // A null or zero quantity leaves the value unscaled: Valore 10
                                // with Quantita 3 adds 30, while Quantita 0 adds 10.
                                if (!item3.Quantita.IsNullOrZero()) lvalore = lvalore * item3.Quantita;

                                item.ImportoComplessivo += lvalore;
                            }
                        }
                    }

                    // Every charge gathered in the view model's components is added as (Valore −
                    // Sconto) × Quantita. A zero quantity counts the net value once, so Valore 50,
                    // Sconto 5 and Quantita 2 add 90.
                    foreach (var item1 in lpreVVM.ListaComponentiCalcolo)
                    {
                        foreach (var item2 in item1.ListaAddebiti)
                        {
                            var lvalore = item2.Valore - item2.Sconto;

                            if (item2.Quantita != 0) lvalore = lvalore * item2.Quantita;

                            item.ImportoComplessivo += lvalore;
                        }
                    }
                }
            }

            
            // The returned collection is a new one, ordered by Descrizione and then by
            // Progressivo.
            ObservableCollection<Arrivi.Model.Prenotazioni> res = new ObservableCollection<Arrivi.Model.Prenotazioni>(lres.OrderBy(o => o.Descrizione).ThenBy(o => o.Progressivo));

            return res;
        }

    }
}
