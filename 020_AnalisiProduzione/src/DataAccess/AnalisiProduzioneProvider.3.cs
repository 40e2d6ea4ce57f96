using AnalisiProduzione.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnalisiProduzione.DataAccess
{
    public partial class AnalisiProduzioneProvider
    {
        /// <summary>
        /// Builds one report row per room type for the period, counting occupied room-nights by the
        /// guest total per room and day and spreading revenue and the average per night across
        /// them.
        /// </summary>
        internal ObservableCollection<StampaOccupazione> CaricaDatiAnalisiOccupazione(int idstruttura, DateTime datainizio, DateTime datafine, bool swscorporocommissioni, Clifor cliforfiltro, Canali canalefiltro)
        {
            int idreparto = listareparti.First(x => x.TipoProduzione == 1).Id;
            var l = new ObservableCollection<StampaOccupazione>();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The reports scan large tables, so the command timeout is raised to 300 seconds.
                db.Database.SetCommandTimeout(300);
                var ListaTipologieRisorse = (from Trisorse in db.risorse
                                             join Ttipol in db.tipologierisorse on Trisorse.IdTipologieRisorse equals Ttipol.Id
                                             where (idstruttura == 0 || Trisorse.IdStrutturaRicettiva == idstruttura) && Ttipol.Tipo == "C" && (Ttipol.swOverbooking == null || Ttipol.swOverbooking == false)
                                             select new { risorse = Trisorse, tipologierisorse = Ttipol }).ToList();
                // Rows are created here, before any booking is read. Occupancy for a type with no
                // row, such as an overbooking type or a room outside the period, is dropped later.
                foreach (var item in ListaTipologieRisorse)
                {
                    // Keeps only rooms whose validity overlaps the period. A null or zero start or
                    // end date counts as open-ended.
                    if ((FunzioniNumeriche.IsNullOrZero(item.risorse.DataInizio) || item.risorse.DataInizio <= datafine) && (FunzioniNumeriche.IsNullOrZero(item.risorse.DataFine) || item.risorse.DataFine >= datainizio))
                    {
                        // The row's IdRisorsa holds the room type id, not a room id. Only the
                        // first room met for a type supplies CodiceCamera.
                        var x = l.FirstOrDefault(x => x.IdRisorsa == item.tipologierisorse.Id);
                        if (x == null)
                        {
                            x = new StampaOccupazione()
                            {
                                IdRisorsa = item.tipologierisorse.Id,
                                CodiceCamera = item.risorse.Codice,
                                CodiceTipologia = item.tipologierisorse.Codice,
                                DescrizioneTipologia = item.tipologierisorse.Descrizione,
                            };
                            l.Add(x);
                        }
                    }
                }

                // Loads every charge in the period into memory so the day loop below can filter it
                // without further queries.
                var ListaAddebiti = (from Tadd in db.addebiti
                                     where Tadd.DataAddebito >= datainizio && Tadd.DataAddebito <= datafine
                                             && Tadd.IdPrenotazioniComponenti != null
                                             && (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true)
                                             && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"
                                     select new
                                     {
                                         idcomponente = (int?)Tadd.IdPrenotazioniComponenti,
                                         dataerogazione = Tadd.DataErogazione,
                                         quantita = Tadd.Quantita,
                                         valore = Tadd.Valore,
                                         sconto = Tadd.Sconto,
                                         swricavomediosoggiorno = Tadd.reparti.swRicavoMedioSoggiorno,
                                         tiposervizio = Tadd.articoli.htlTipoServizio,
                                         idservizio = Tadd.IdServizi
                                     }).ToList();

                // Bookings with equal arrival and departure are left out, since they occupy no
                // night.
                var ListaPrenotazioni = (from Tprer in db.prenotazionirisorse
                                         where Tprer.prenotazionidettaglio.prenotazioni.Stato != "CA" && Tprer.prenotazionidettaglio.prenotazioni.Stato != "CC" && Tprer.prenotazionidettaglio.prenotazioni.Stato != "EA"
                                             && Tprer.prenotazionidettaglio.DataArrivo != Tprer.prenotazionidettaglio.DataPartenza
                                             && Tprer.prenotazionidettaglio.DataArrivo <= datafine
                                             && Tprer.prenotazionidettaglio.DataPartenza > datainizio
                                             && (idstruttura == 0 || Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura || Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null)
                                             && Tprer.risorse.tipologierisorse.Tipo == "C"
                                         select new { datainizio = (DateTime?)Tprer.DataInizio, datafine = (DateTime?)Tprer.DataFine, swnuovoarrivo = (bool?)Tprer.swNuovoArrivo,
                                             dataarrivo = Tprer.prenotazionidettaglio.DataArrivo, datapartenza = Tprer.prenotazionidettaglio.DataPartenza, commissioneprenotazione = Tprer.prenotazionidettaglio.prenotazioni.Commissione, 
                                             idcanale = Tprer.prenotazionidettaglio.prenotazioni.IdCanale, idclifor = Tprer.prenotazionidettaglio.prenotazioni.IdClifor, commissioneagenzia = Tprer.prenotazionidettaglio.prenotazioni.clifor.htlCommissione,
                                             idrisorsa = Tprer.IdRisorsa, idtipologia = Tprer.risorse.IdTipologieRisorse, numeroospiti = Tprer.NumeroOspiti, componenti = Tprer.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti).Select(x => new { idcomponente = x.Id }),
                                             arrangiamenti = Tprer.prenotazionidettaglio.prenotazioniaddebiti.Where(x => x.articoli.htlTipoServizio == "A").Select(Tpreadd => new {idservizio = Tpreadd.IdServizio, datainizio = Tpreadd.DataInizio, datafine = Tpreadd.DataFine})
                                         });

                if (cliforfiltro != null)
                    ListaPrenotazioni = ListaPrenotazioni.Where(x => x.idclifor == cliforfiltro.Id);

                if (canalefiltro != null)
                    ListaPrenotazioni = ListaPrenotazioni.Where(x => x.idcanale == canalefiltro.Id);

                var TamponeOccupazione = new ObservableCollection<TamponeOccupazione>();
                // Enumerating the query runs it while the context is still open.
                foreach (var item in ListaPrenotazioni)
                {
                    DateTime datainizioprenotazione = item.dataarrivo;
                    if (!FunzioniNumeriche.IsNullOrZero(item.datainizio))
                        datainizioprenotazione = (DateTime)item.datainizio;
                    // The departure day is not a night, so a stay ends the day before departure
                    // unless the room has bridator own end date.
                    DateTime datafineprenotazione = item.datapartenza.AddDays(-1);
                    if (!FunzioniNumeriche.IsNullOrZero(item.datafine))
                        datafineprenotazione = (DateTime)item.datafine;

                    // Clamping to the period before the loop means only nights inside the period
                    // are counted and valued.
                    if (datainizioprenotazione < datainizio)
                        datainizioprenotazione = datainizio;

                    if (datafineprenotazione > datafine)
                        datafineprenotazione = datafine;                

                    if (datainizioprenotazione <= datafine && datafineprenotazione >= datainizio)
                    {
                        // One buffer entry per day, room and type. Several bookings on the same
                        // room and day add their guests into one entry, so the guest bucket
                        // reflects the room's total.
                        for (var giorno = datainizioprenotazione; giorno <= datafineprenotazione; giorno = giorno.AddDays(1))
                        {
                            var x = TamponeOccupazione.FirstOrDefault(x => x.Data == giorno && x.IdRisorsa == item.idrisorsa && x.IdTipologia == item.idtipologia);
                            if (x == null)
                            {
                                x = new TamponeOccupazione()
                                {
                                    Data = giorno,
                                    IdRisorsa = item.idrisorsa,
                                    IdTipologia = item.idtipologia
                                };
                                TamponeOccupazione.Add(x);
                            }
                            x.NumeroOspiti += item.numeroospiti;

                            foreach (var itemp in item.componenti)
                            {
                                // The two date bounds together match charges provided on this
                                // exact day only.
                                var result = ListaAddebiti.Where(m => m.idcomponente == itemp.idcomponente && m.quantita != 0 && m.dataerogazione >= x.Data && m.dataerogazione <= x.Data);
                                foreach (var ritornoadd in result)
                                {
                                    // For example, value 100, discount 10 and quantity 2 give 180.
                                    decimal valoretmp = (ritornoadd.valore - ritornoadd.sconto) * ritornoadd.quantita;
                                    // Arrangement charges always count. Other services count only
                                    // when their department has the average-stay revenue flag.
                                    if ((ritornoadd.tiposervizio != "A" && ritornoadd.swricavomediosoggiorno == true) || ritornoadd.tiposervizio == "A")
                                    {
                                        // Commissions are removed only when requested, only from
                                        // arrangement charges, and only for bookings with a
                                        // customer or agency.
                                        if (swscorporocommissioni && ritornoadd.tiposervizio == "A" && item.idclifor != null)
                                        {
                                            decimal valorecommissione = 0;
                                            if (!FunzioniNumeriche.IsNullOrZero(item.commissioneagenzia))
                                                valorecommissione = (decimal)item.commissioneagenzia;
                                            // A booking-level commission overrides the agency's
                                            // default. With 15 percent on 180, 27.00 is removed,
                                            // leaving 153.
                                            if (!FunzioniNumeriche.IsNullOrZero(item.commissioneprenotazione))
                                                valorecommissione = (decimal)item.commissioneprenotazione;
                                            if (valorecommissione != 0)
                                                valoretmp -= FunzioniNumeriche.Arrotonda((valoretmp * valorecommissione) / 100, 2);
                                        }
                                        x.Valore += valoretmp;
                                    }
                                }

                                // SE CI SONO I SERVIZIO QUOTA, SOTTRAGGO L'IMPORTO DA CASACOSTO
                                var itemarr = item.arrangiamenti.FirstOrDefault(x => x.idservizio != null && x.datainizio <= giorno && x.datafine >= giorno);
                                // The quota subtraction sits inside the component loop, so it
                                // applies once per component of the booking for each day.
                                if (itemarr != null)
                                {
                                    var itemserv = listaservizi.FirstOrDefault(x => x.Id == itemarr.idservizio);
                                    if (itemserv != null && itemserv.ListaQuote.Count() > 0)
                                    {
                                        // Uses the latest quota set whose start date is on or
                                        // before the day. If none has started yet, nothing is
                                        // subtracted.
                                        var quoteserv = itemserv.ListaQuote.Where(o => o.DataDecorrenza <= x.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                                        if (quoteserv != null)
                                        {
                                            decimal[] quote = new decimal[5];
                                            quote[1] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto01);
                                            quote[2] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto02);
                                            quote[3] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto03);
                                            quote[4] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto04);
                                            // Slot 0 holds the sum of the four department quotas.
                                            // Slots 1 to 4 hold the single values.
                                            quote[0] = quote[1] + quote[2] + quote[3] + quote[4];                                           
                                            if (quote[0] != 0)
                                                x.Valore -= quote[0];
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                foreach (var item in TamponeOccupazione)
                {
                    // Entries whose type has no report row are skipped.
                    var x = l.FirstOrDefault(x => x.IdRisorsa == item.IdTipologia);
                    if (x != null)
                    {
                        // Any total other than 1, 2 or 3, including 0 or a negative sum, falls
                        // into the 4+ column.
                        switch (item.NumeroOspiti)
                        {
                            case 1:
                                ++x.Quantita1; x.Valore1 = x.Valore1 + item.Valore;
                                break;
                            case 2:
                                ++x.Quantita2; x.Valore2 = x.Valore2 + item.Valore;
                                break;
                            case 3:
                                ++x.Quantita3; x.Valore3 = x.Valore3 + item.Valore;
                                break;
                            default:
                                ++x.Quantita4; x.Valore4 = x.Valore4 + item.Valore;
                                break;
                        }
                    }
                }
            }
            foreach (var item in l)
            {
                // An average is set only when both value and count are non-zero, which avoids
                // dividing by zero. Otherwise it keeps bridator default.
                if (item.Valore1 != 0 && item.Quantita1 > 0)
                    item.Media1 = FunzioniNumeriche.Arrotonda(item.Valore1 / item.Quantita1, 2);
                if (item.Valore2 != 0 && item.Quantita2 > 0)
                    item.Media2 = FunzioniNumeriche.Arrotonda(item.Valore2 / item.Quantita2, 2);
                if (item.Valore3 != 0 && item.Quantita3 > 0)
                    item.Media3 = FunzioniNumeriche.Arrotonda(item.Valore3 / item.Quantita3, 2);
                if (item.Valore4 != 0 && item.Quantita4 > 0)
                    item.Media4 = FunzioniNumeriche.Arrotonda(item.Valore4 / item.Quantita4, 2);
            }
            // The result is returned sorted by type code, whatever order the rows were added in.
            ObservableCollection<StampaOccupazione> listaAppoggio = new ObservableCollection<StampaOccupazione>(l.ToList().OrderBy(o => o.CodiceTipologia));
            return listaAppoggio;
        }
    }
}
