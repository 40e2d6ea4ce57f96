using System;
using System.Collections.ObjectModel;
using System.Linq;
using AnalisiProduzione.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace AnalisiProduzione.DataAccess
{
    public partial class AnalisiProduzioneProvider
    {
        #region TUI
        internal ObservableCollection<StampaOccupazione> CaricaDatiAnalisiOccupazioneTUI(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro)
        {
            // First throws when no department has production type 1.
            var idtiporeparto = listareparti.First(x => x.TipoProduzione == 1).Id;
            ObservableCollection<StampaOccupazione> lista = new ObservableCollection<StampaOccupazione>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Five minutes, as the reservation query walks many related tables.
                db.Database.SetCommandTimeout(300);
                var allistanza = db.risorse.Join(
                    db.tipologierisorse,
                    Trisorse => Trisorse.IdTipologieRisorse,
                    Ttipol => Ttipol.Id,
                    (Trisorse, Ttipol) => new { Trisorse, Ttipol })
                    .Where(x => (idstruttura == 0 || x.Trisorse.IdStrutturaRicettiva == idstruttura) && x.Ttipol.Tipo == "C" && (x.Ttipol.swOverbooking == null || x.Ttipol.swOverbooking == false))
                    .Select(x => new { risorse = x.Trisorse, tipologierisorse = x.Ttipol })
                    .ToList();
                foreach (var item in allistanza)
                {
                    //Per le Camere uso la tipologia
                    if ((item.risorse.DataInizio.IsNullOrZero() || item.risorse.DataInizio <= datafine) && (item.risorse.DataFine.IsNullOrZero() || item.risorse.DataFine >= datainizio))
                    {
                        // One report row per room type; CodiceCamera keeps the code of the first
                        // room met for that type.
                        var rigaistanza = lista.FirstOrDefault(x => x.IdRisorsa == item.tipologierisorse.Id);
                        if (rigaistanza == null)
                        {
                            rigaistanza = new StampaOccupazione() { IdRisorsa = item.tipologierisorse.Id, CodiceCamera = item.risorse.Codice, CodiceTipologia = item.tipologierisorse.Codice, DescrizioneTipologia = item.tipologierisorse.Descrizione };
                            lista.Add(rigaistanza);
                        }
                    }
                }
                var tapiadd = db.addebiti;

                /*Il codice de programma seguente utilizza la classe AnonymousType 
                 * il conto viene fatto in data di erogazione
                 */
                var addlist = tapiadd.Where(Tadd => Tadd.DataAddebito >= datainizio && Tadd.DataAddebito <= datafine && Tadd.IdPrenotazioniComponenti != null && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato != "EA").Select(Tadd => new
                {
                    idcomponente = Tadd.IdPrenotazioniComponenti,
                    dataerogazione = Tadd.DataErogazione,
                    quantita=Tadd.Quantita,
                    valore=Tadd.Valore,
                    sconto=Tadd.Sconto,
                    swricavomediosoggiorno=Tadd.reparti.swRicavoMedioSoggiorno,
                    tiposervizio=Tadd.articoli.htlTipoServizio,
                    idservizio=Tadd.IdServizi
                }).ToList();

                // Cancelled and excluded statuses, zero-night stays, and non-room resources are
                // filtered out; reservations without a property are kept even when a property is
                // selected.
                var prenotazionirisorse = db.prenotazionirisorse.Where(Tprer => Tprer.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    && Tprer.prenotazionidettaglio.prenotazioni.Stato != "CC"
                    && Tprer.prenotazionidettaglio.prenotazioni.Stato != "EA"
                    && Tprer.prenotazionidettaglio.DataArrivo != Tprer.prenotazionidettaglio.DataPartenza
                    && Tprer.prenotazionidettaglio.DataArrivo <= datafine
                    && Tprer.prenotazionidettaglio.DataPartenza > datainizio
                    && ((idstruttura == 0)
                    || (Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura)
                    || (Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null))
                    && Tprer.risorse.tipologierisorse.Tipo == "C"
                ).Select(Tprer => new
                {
                    datainizio = Tprer.DataInizio,
                    datafine = Tprer.DataFine,
                    swnuovoarrivo = Tprer.swNuovoArrivo,
                    dataarrivo = Tprer.prenotazionidettaglio.DataArrivo,
                    datapartenza = Tprer.prenotazionidettaglio.DataPartenza,
                    commissioneprenotazione = Tprer.prenotazionidettaglio.prenotazioni.Commissione,
                    idcanale = Tprer.prenotazionidettaglio.prenotazioni.IdCanale,
                    idclifor = Tprer.prenotazionidettaglio.prenotazioni.IdClifor,
                    commissioneagenzia = Tprer.prenotazionidettaglio.prenotazioni.clifor.htlCommissione,
                    idrisorsa = Tprer.IdRisorsa,//Camera
                    idtipologia = Tprer.risorse.IdTipologieRisorse, //Tipologia
                    numeroospiti = Tprer.NumeroOspiti,//Arrangiamento
                    componenti = Tprer.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti).Select(Tcomp => new
                    {
                        idcomponente = Tcomp.Id,//componenti di una prenotazione
                    }),
                    arrangiamenti = Tprer.prenotazionidettaglio.prenotazioniaddebiti.Where(Tpreadd => Tpreadd.articoli.htlTipoServizio == "A").Select(Tpreadd => new {
                        idservizio = Tpreadd.IdServizio,
                        datainizio=Tpreadd.DataInizio,
                        datafine=Tpreadd.DataFine
                    })
                });
                // The client filter is added before enumeration, so it still runs in the database
                // query.
                if (cliforfiltro != null)
                {
                    prenotazionirisorse = prenotazionirisorse.Where(x => x.idclifor == cliforfiltro.Id);
                }
                ObservableCollection<TamponeOccupazione> listatampone = new ObservableCollection<TamponeOccupazione>();
                foreach (var item in prenotazionirisorse)
                {
                    DateTime datainizio2 = item.dataarrivo; ;
                    if (!item.datainizio.IsNullOrZero()) datainizio2 = item.datainizio.Value;
                    // The default last night is the day before departure, because the departure
                    // day is not a stayed night.
                    DateTime datafine2 = item.datapartenza.AddDays(-1);
                    if (!item.datafine.IsNullOrZero()) datafine2 = item.datafine.Value;
                    if (datainizio2 < datainizio) datainizio2 = datainizio;
                    if (datafine2 > datafine) datafine2 = datafine;
                    if (datainizio2 <= datafine && datafine2 >= datainizio)
                    {
                        // Both bounds are inclusive and already clipped to the report range, so
                        // each night in the range is counted once per row; with no explicit end,
                        // the departure day itself is excluded.
                        for (DateTime giorno = datainizio2; giorno <= datafine2; giorno = giorno.AddDays(1))
                        {
                            // Occupancy is keyed by day, room and room type, so several
                            // reservation rows on the same room and night merge into one
                            // room-night and their guest counts add up.
                            var tamponeoccupazione = listatampone.FirstOrDefault(x => x.Data == giorno && x.IdRisorsa == item.idrisorsa && x.IdTipologia == item.idtipologia);
                            if (tamponeoccupazione == null)
                            {
                                tamponeoccupazione = new TamponeOccupazione() { Data = giorno, IdRisorsa = item.idrisorsa, IdTipologia = item.idtipologia };
                                listatampone.Add(tamponeoccupazione);
                            }
                            tamponeoccupazione.NumeroOspiti = tamponeoccupazione.NumeroOspiti + item.numeroospiti;
                            int i = 0;
                            foreach (var itemp in item.componenti)
                            {
                                // Only the first two components of the row have their charges
                                // added; charges on any further components are ignored for the
                                // room-night value.
                                i++;
                                //il valore del servizio ripartito per gli ospiti
                                if (i <= 2)
                                {
                                    // Only charges delivered on this exact night count, and only
                                    // those whose department takes part in the average stay
                                    // revenue or whose article is a board service ("A").
                                    foreach(var x in addlist.Where(x=>x.idcomponente==itemp.idcomponente && x.dataerogazione==giorno && (x.swricavomediosoggiorno==true || x.tiposervizio=="A")))
                                    {
                                        // Example: value 80, discount 10, quantity 2 gives (80 -
                                        // 10) * 2 = 140.
                                        decimal valore = (x.valore - x.sconto) * x.quantita;
                                        tamponeoccupazione.Valore = tamponeoccupazione.Valore + valore;
                                    }
                                }
                            }

                        }

                    }
                }
                //filtro per le righe di prenotazione
                foreach (var item in listatampone)
                {
                    // Report rows are keyed by room type id stored in IdRisorsa, so the match is
                    // on IdTipologia; nights whose room type was not loaded as an active type are
                    // dropped.
                    var stampariga = lista.FirstOrDefault(x => x.IdRisorsa == item.IdTipologia);
                    if (stampariga != null)
                    {
                        // The bucket comes from the total guests on the room-night after merging,
                        // not from a single reservation; any value other than 1, 2 or 3, including
                        // 0, falls into the four-or-more bucket.
                        switch (item.NumeroOspiti)
                        {
                            case 1:
                                stampariga.Quantita1++;
                                stampariga.Valore1 = stampariga.Valore1 + item.Valore;
                                break;
                            case 2:
                                stampariga.Quantita2++;
                                stampariga.Valore2 = stampariga.Valore2 + item.Valore;
                                break;
                            case 3:
                                stampariga.Quantita3++;
                                stampariga.Valore3 = stampariga.Valore3 + item.Valore;
                                break;
                            //4 o piu
                            default:
                                stampariga.Quantita4++;
                                stampariga.Valore4 = stampariga.Valore4 + item.Valore;
                                break;
                        }
                    }
                }

                //conteggio medie
                foreach (StampaOccupazione rigaistanza in lista)
                {
                    // The average is computed only when both value and count are nonzero, so a
                    // bucket with nights but no charges keeps bridator default average. Example: 350
                    // over 4 nights gives 87.50.
                    if (rigaistanza.Valore1 != decimal.Zero && rigaistanza.Quantita1 != 0) rigaistanza.Media1 = (rigaistanza.Valore1 / rigaistanza.Quantita1).Arrotonda(2);
                    if (rigaistanza.Valore2 != decimal.Zero && rigaistanza.Quantita2 != 0) rigaistanza.Media2 = (rigaistanza.Valore2 / rigaistanza.Quantita2).Arrotonda(2);
                    if (rigaistanza.Valore3 != decimal.Zero && rigaistanza.Quantita3 != 0) rigaistanza.Media3 = (rigaistanza.Valore3 / rigaistanza.Quantita3).Arrotonda(2);
                    if (rigaistanza.Valore4 != decimal.Zero && rigaistanza.Quantita4 != 0) rigaistanza.Media4 = (rigaistanza.Valore4 / rigaistanza.Quantita4).Arrotonda(2);
                }
            }
            // Rows are returned ordered by room type code regardless of load order.
            ObservableCollection<StampaOccupazione> listaordinata = new ObservableCollection<StampaOccupazione>(lista.OrderBy(o => o.CodiceTipologia));
            return listaordinata;
        }
        #endregion TUI

    }
}
