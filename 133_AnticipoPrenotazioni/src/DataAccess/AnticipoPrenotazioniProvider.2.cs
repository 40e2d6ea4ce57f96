/*
 * Builds report rows for the bookings of one accommodation structure that overlap a date range, as
 * they stood at a reference date. CaricaDati queries bookings together with their latest history
 * row and narrows them by the optional filters. It then reloads each booking through
 * PrenotazioniProvider and lets a shared PrenotazioniVVM compute its charges into
 * ListaComponentiCalcolo. Those charges are summed into stay, services and total amounts on a
 * StampaDettaglio. Because the view model is reused across the loop, ItemCorrente must be set and
 * ListaComponentiCalcolo replaced before each booking's guest and forfait entries are added.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using Prenotazioni.DataAccess;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Microsoft.EntityFrameworkCore;


namespace AnticipoPrenotazioni.DataAccess
{
    using AnticipoPrenotazioni.Model;

    public partial class AnticipoPrenotazioniProvider
    {
        /// <summary>
        /// Returns one row per qualifying booking, sorted by arrival date; bookings booked fewer
        /// days ahead than giornianticipo produce no row.
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaDati(int idstruttura, DateTime datainizio, DateTime datafine
            , Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro, bool swescludiopzioni, DateTime datariferimento
            ,int? giornianticipo,bool swsolosoggiorno, bool swescludicancellate, bool swscorporocommissioni)
        {
            PrenotazioniProvider provider = new PrenotazioniProvider();
            PrenotazioniVVM vms = new PrenotazioniVVM(provider);
            ObservableCollection<StampaDettaglio> listatoret = new ObservableCollection<StampaDettaglio>();
            using (LibreriaDBContext dNROC = new LibreriaDBContext())
            {
                // Bookings that overlap the period and were made by the reference date. Each is
                // paired with bridator most recent history row, by highest Id, for the cancellation
                // checks.
                var tmp = (from Tpren in dNROC.prenotazioni
                          where Tpren.IdStrutturaRicettiva == idstruttura &&
                                Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio &&
                                Tpren.DataPrenotazione <= datariferimento && Tpren.Stato != "CC" && Tpren.Stato != "LA"
                         select new { prenotazione = Tpren, storico = dNROC.storicoprenotazioni.Where(z => z.IdPrentotazione == Tpren.Id).OrderByDescending(o => o.Id).FirstOrDefault() });

                // Keeps only bookings whose expiry date is empty or already before today, so
                // bookings still holding a future expiry are left out.
                if (swescludiopzioni)
                    tmp = tmp.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);

                if (cliforfiltro != null)
                    tmp = tmp.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);

                // An Id of 0 is read as no channel filter, and the market filter below follows the
                // same rule.
                if (canalefiltro != null && canalefiltro.Id != 0)
                    tmp = tmp.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                    tmp = tmp.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);

                // When cancellations are not excluded, a cancelled booking stays only if its
                // reason is not "ER" and its latest history change is dated after the reference
                // date, meaning it was still active at that date.
                if (swescludicancellate)
                    tmp = tmp.Where(x => x.prenotazione.Stato != "CA");
                else
                    tmp = tmp.Where(x => x.prenotazione.Stato != "CA" || (x.prenotazione.Stato == "CA" && (x.prenotazione.TipoMotivoCancellazione == null || x.prenotazione.TipoMotivoCancellazione != "ER") && (x.storico != null && x.storico.DataModifica.Date > datariferimento) ));


                foreach (var item in tmp)
                {
                    // Reloads the full booking, with details, rooms and client, for the charge
                    // calculation; bookings that cannot be reloaded are skipped.
                    var itemcalcolo = provider.GetPrenotazioneById(item.prenotazione.Id);
                    if (itemcalcolo == null) continue;

                    // The view model computes charges for the current booking, so it must be set
                    // before bridator components are reset and filled.
                    vms.ItemCorrente = itemcalcolo;

                    decimal commissioneconto = 0;
                    // The commission percentage is the client's htlCommissione, overridden by the
                    // booking's own Commissione when that is non-zero; for example, client 10 and
                    // booking 12 gives 12.
                    if (swscorporocommissioni && itemcalcolo.Clifor != null && (itemcalcolo.Commissione != null || itemcalcolo.Clifor.htlCommissione != null))
                    {
                        commissioneconto = FunzioniNumeriche.ToDecimal(itemcalcolo.Clifor.htlCommissione);
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.Commissione))
                            commissioneconto = FunzioniNumeriche.ToDecimal(itemcalcolo.Commissione);
                    }

                    StampaDettaglio prenot = new StampaDettaglio()
                    {
                        Descrizione = itemcalcolo.Descrizione,
                        DataArrivo = itemcalcolo.DataInizio,
                        DataPartenza = itemcalcolo.DataFine,
                        DataPrenotazione = itemcalcolo.DataPrenotazione
                    };
                    // A "CA" booking only gets this far through the filter branch that requires a
                    // history row, so the latest change date serves as the cancellation date.
                    if (item.prenotazione.Stato == "CA")
                        prenot.DataCancellazione = item.storico.DataModifica;
                    // Whole days between booking and arrival; for example, booked on the 1st for
                    // arrival on the 15th gives 14.
                    prenot.GiorniAnticipo = itemcalcolo.DataInizio.Subtract(itemcalcolo.DataPrenotazione).Days;

                    // A null or zero giornianticipo turns the advance-days filter off.
                    if (FunzioniNumeriche.IsNullOrZero(giornianticipo) || (prenot.GiorniAnticipo >= giornianticipo))
                    {
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor))
                            prenot.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;

                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale))
                            prenot.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato))
                            prenot.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        // Only the first room of the first detail line supplies the room code.
                        if (itemcalcolo.ListaDettaglio.Count() != 0 && itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            prenot.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;

                        prenot.Progressivo = itemcalcolo.Progressivo;
                        prenot.DataScadenza = itemcalcolo.DataScadenza;

                        prenot.Pax = 0;
                        prenot.Presenze = 0;

                        // A fresh list per booking stops charges from the previous booking being
                        // summed again; for "EA" bookings it starts with one component that has an
                        // empty charge list.
                        vms.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                        if (itemcalcolo.Stato == "EA")
                            vms.ListaComponentiCalcolo.Add(new Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Addebiti>()});

                        foreach (Prenotazioni.Model.Prenotazionidettaglio itemd in itemcalcolo.ListaDettaglio)
                        {
                            // Counts nights from arrival to departure; for example, arrival on the
                            // 10th and departure on the 13th gives 12 minus 10 plus 1, which is 3.
                            int numnotti = itemd.DataPartenza.AddDays(-1).Subtract(itemd.DataArrivo).Days + 1;

                            // Only rooms with no start date, or starting on the detail's arrival,
                            // are counted, so a room assigned later in the stay does not add its
                            // guests a second time.
                            foreach (var itemcamera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                            {
                                vms.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti, datainizio, datafine);

                                prenot.Pax += itemcamera.NumeroOspiti;
                                prenot.Presenze += itemcamera.NumeroOspiti * numnotti;
                            }

                            foreach (var itemtip in itemd.ListaTipologie)
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(itemtip.NumeroOspiti))
                                {
                                    for (int i = 0; i < itemtip.Quantita; i++)
                                    {
                                        // Guests are split evenly across units with integer
                                        // division; for example, 5 guests over 2 units enters 2
                                        // per unit.
                                        int numoccperpren = itemtip.NumeroOspiti.Value / itemtip.Quantita;
                                        vms.EffettuaEntrataOspiti(itemd, numoccperpren, datainizio, datafine);
                                        prenot.Pax += itemtip.NumeroOspiti;
                                        prenot.Presenze += itemtip.NumeroOspiti * numnotti;
                                    }
                                }
                            }

                            foreach (var itemadrif in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                vms.EffettuaForfait(itemd, itemadrif, datainizio, datafine);
                            }
                        }


                        foreach (var itemcomp in vms.ListaComponentiCalcolo)
                        {
                            foreach (var itemadd in itemcomp.ListaAddebiti)
                            {
                                // With swsolosoggiorno set, only charges of service type "A", or
                                // of departments flagged for average stay revenue, are counted.
                                if (swsolosoggiorno && itemadd.Servizio.htlTipoServizio != "A" && !itemadd.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault()) continue;

                                // Net unit value times quantity; a quantity of 0 is treated as a
                                // single unit.
                                decimal toraddeb = itemadd.Valore - itemadd.Sconto;
                                if (itemadd.Quantita != 0)
                                    toraddeb = toraddeb * itemadd.Quantita;

                                if (itemadd.Servizio.htlTipoServizio == "A" || itemadd.Reparto.swRicavoMedioSoggiorno.GetValueOrDefault())
                                {
                                    if (commissioneconto != 0)
                                    {
                                        // The commission is taken only from stay charges; for
                                        // example, 200 at 12% gives 24.00, which leaves 176.00.
                                        decimal tmpcomm = FunzioniNumeriche.Arrotonda(( (toraddeb * commissioneconto) / 100 ), 2);
                                        toraddeb = toraddeb - tmpcomm;
                                    }
                                    prenot.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(prenot.ImportoSoggiorno, toraddeb);

                                    // The arrangement code comes from the first stay charge met.
                                    if (string.IsNullOrEmpty(prenot.Arrangiamento))
                                        prenot.Arrangiamento = itemadd.Servizio.Codice;
                                }
                                else
                                    prenot.ImportoServizi = FunzioniNumeriche.AggiungiValore(prenot.ImportoServizi, toraddeb);

                                prenot.Totale = FunzioniNumeriche.AggiungiValore(prenot.Totale, toraddeb);

                            }
                        }
                        // "EA" bookings appear only when their total is non-zero; all other states
                        // are always added.
                        if (item.prenotazione.Stato != "EA" || !FunzioniNumeriche.IsNullOrZero(prenot.Totale))
                            listatoret.Add(prenot);
                    }
                }
                return new ObservableCollection<StampaDettaglio>(listatoret.OrderBy(o=>o.DataArrivo));
            }
        }

        internal ObservableCollection<Tipologierisorse> CaricaTipologie()
        {
            ObservableCollection<Tipologierisorse> lista = new ObservableCollection<Tipologierisorse>();
            using (LibreriaDBContext dNROC = new LibreriaDBContext())
            {
                // Copies each "C" type into a new object, so the returned items do not depend on
                // the context that is disposed at the end of the block.
                foreach (var item in dNROC.tipologierisorse.Where(x=>x.Tipo=="C"))
                {
                    Tipologierisorse iteml = new Tipologierisorse();
                    GestioneDB.CopiaProprieta(item, iteml);
                    lista.Add(iteml);
                }
               return lista;
            }
        }

        internal ObservableCollection<StampaVenduto> CaricaDatiVenduto(int idstruttura
            , DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro
            , bool swescludiopzioni, DateTime datariferimento, int? giornianticipo, string tipostampa, bool swsolosoggiorno, bool swescludicancellate, bool swscorporocommissioni, bool swscorporoquote)
        {
            // Forwards to the overload that also takes a resource type, passing null; the cast
            // selects that overload.
            return CaricaDatiVenduto(idstruttura, datainizio, datafine, cliforfiltro, canalefiltro, mercatofiltro, swescludiopzioni
                , datariferimento, giornianticipo, tipostampa, swsolosoggiorno, swescludicancellate, swscorporocommissioni, swscorporoquote, (Tipologierisorse)null);

        }
    }
}
