/*
 * Reads hotel booking data through LibreriaDBContext and turns it into observable collections for
 * the arrivals and departures screens and printouts. One method loads the accommodation properties
 * with their company, activity and registered-office data. Another builds one row per calendar
 * day, summing guests and rooms arriving, staying and departing, split into group and individual
 * bookings. A third lists, day by day, the arrival and departure flight transfers for each room or
 * room type. The last two load the channel and customer lists that the daily summary takes as
 * optional filters. Each method opens and disposes its own context, so calls can be made in any
 * order.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Libreria;
using Libreria.Model;
using PartenzeArrivi.Model;
using GestioneAnagrafica.Model;

namespace PartenzeArrivi.DataAccess
{
    /// <summary>
    /// Holds no state; every method builds a new result collection from a fresh database context
    /// and hands it to the caller.
    /// </summary>
    public class PartenzeArriviProvider
    {
        #region Caricamenti

        /// <summary>
        /// Returns every accommodation property, unfiltered, as a Model.Strutturericettive. Each
        /// copy starts from CopiaProprieta and then gets the company code, activity code and office
        /// address fields that come from the related rows.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            var lista = new ObservableCollection<Model.Strutturericettive>();
            Model.Strutturericettive GestioneStrutture;
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                // The Include paths load the company, the activity, its site and the site's owner
                // record in one query, so the loop can read them without further queries.
                var queryStrutture = context.strutturericettive.Include("aziendeattivita")
                .Include("aziende")
                .Include("aziendeattivita.aziendesedi")
                .Include("aziendeattivita.aziendesedi.anagrafica");
                foreach (Libreria.Model.strutturericettive item in queryStrutture)
                {
                    GestioneStrutture = new Model.Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(item, GestioneStrutture);
                    // A property with no company or no activity keeps whatever CopiaProprieta put
                    // in CodiceAzienda or CodiceAttivita.
                    if (item.aziende != null) GestioneStrutture.CodiceAzienda = item.aziende.Codice;
                    if (item.aziendeattivita != null)
                    {
                        GestioneStrutture.CodiceAttivita = item.aziendeattivita.Codice;
                        // The office fields are filled only when the activity has a site and bridator
                        // owner record has a non-empty ComuneLegale. Otherwise they keep whatever
                        // CopiaProprieta left.
                        if (item.aziendeattivita.aziendesedi != null) if (!string.IsNullOrEmpty(item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale))
                            {
                                GestioneStrutture.IndirizzoSede = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(item.aziendeattivita.aziendesedi.anagrafica.Id).IndirizzoLegaleCompleto;
                                // The town name and province code come from the in-memory
                                // ListaComuni, matched on the cadastral code. First raises
                                // InvalidOperationException if no town has that code.
                                GestioneStrutture.ComuneSede = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).Descrizione;
                                GestioneStrutture.ProvinciaSede = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).CodiceAuto;
                            }
                    }
                    lista.Add(GestioneStrutture);
                }
            }
            return lista;
        }

        /// <summary>
        /// Builds the daily occupancy summary for one property between DataInizioFiltro and
        /// DataFineFiltro, inclusive. Each booking detail adds its guests and rooms to every day it
        /// covers inside the period. The result has one row per date and is sorted by date.
        /// </summary>
        internal ObservableCollection<PartenzeArrivi.Model.PartenzeArrivi> GetDatiStampa(Model.Strutturericettive StrutturaCorrente, DateTime DataInizioFiltro, DateTime DataFineFiltro, bool swEscludiOpzioni, bool swStampaFermata, PartenzeArrivi.Model.Canali canaleFiltro, PartenzeArrivi.Model.Clifor cliforFiltro)
        {
            var lista = new ObservableCollection<PartenzeArrivi.Model.PartenzeArrivi>();
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                // A stay is kept when it overlaps the period: it arrives on or before the period's
                // end and leaves on or after its start. Bookings in states LA, CC and CA are left
                // out.
                var query =
            context.prenotazionidettaglio
            .Where(Tdettaglio => Tdettaglio.prenotazioni.IdStrutturaRicettiva == StrutturaCorrente.Id 
            && Tdettaglio.DataArrivo <= DataFineFiltro && Tdettaglio.DataPartenza >= DataInizioFiltro
            && Tdettaglio.prenotazioni.Stato != "LA" && Tdettaglio.prenotazioni.Stato != "CC" && Tdettaglio.prenotazioni.Stato != "CA")
            .Select(Tdettaglio => new
            {
                dettaglio = Tdettaglio,
                prenotazione = Tdettaglio.prenotazioni,
                componenti = Tdettaglio.prenotazionicomponenti,
                risorse = Tdettaglio.prenotazionirisorse.Where(z => z.risorse.tipologierisorse.Tipo == "C"),
                tipologie = Tdettaglio.prenotazionitipologie,
            });

                foreach (var item in query)
                {
                    // With swEscludiOpzioni set, only bookings whose DataScadenza passes
                    // IsNullOrZero are counted. When it is not set, every booking passes this
                    // check.
                    if (swEscludiOpzioni == false || item.prenotazione.DataScadenza.IsNullOrZero())
                    {
                        bool swContinua = true;
                        // The channel and customer filters run in memory on the loaded rows. A
                        // null filter lets every booking through, and both filters must match when
                        // both are given.
                        if (canaleFiltro != null) if (item.prenotazione.IdCanale != canaleFiltro.Id) swContinua = false;
                        if (cliforFiltro != null) if (item.prenotazione.IdClifor != cliforFiltro.Id) swContinua = false;
                        if (swContinua)
                        {
                            // The loop range is clipped to the overlap of the stay and the period.
                            // For a period of the 10th to the 20th and a stay from the 8th to the
                            // 12th, the days visited are the 10th, 11th and 12th.
                            DateTime datainizio = DataInizioFiltro;
                            DateTime datafine = DataFineFiltro;
                            if (item.dettaglio.DataArrivo > datainizio) datainizio = item.dettaglio.DataArrivo;
                            if (item.dettaglio.DataPartenza < datafine) datafine = item.dettaglio.DataPartenza;

                            #region persone
                            int? TotalePersone = item.tipologie.Sum(s => s.NumeroOspiti);
                            // Resource guests are counted only for resources that start with the
                            // stay: no DataInizio, DateTime.MinValue, or DataInizio equal to the
                            // arrival. A resource picked up partway through the stay adds nothing.
                            int? TotalePersoneRisorse = item.risorse.Where(y => ((y.DataInizio == null) || (y.DataInizio == DateTime.MinValue) || (y.DataInizio == item.dettaglio.DataArrivo))).Sum(s => s.NumeroOspiti);
                            // For example, room types holding 3 guests plus one resource from
                            // arrival holding 2 give 5 guests for every counted day of the stay.
                            var PersoneDaRegistrare = TotalePersone.ToInt() + TotalePersoneRisorse.ToInt();
                            #endregion

                            #region camere
                            int? TotaleCamereTipologie = item.tipologie.Sum(s => s.Quantita);
                            // Rooms are the room-type quantities plus one for each resource that
                            // starts with the stay. Two rooms of one type and one such resource
                            // give 3.
                            int? TotaleCamereRisorse = item.risorse.Where(y => ((y.DataInizio == null) || (y.DataInizio == DateTime.MinValue) || (y.DataInizio == item.dettaglio.DataArrivo))).Count();
                            var CamereDaRegistrare = TotaleCamereTipologie.ToInt() + TotaleCamereRisorse.ToInt();
                            #endregion

                            // Dates are compared with exact DateTime equality, both here and in
                            // the arrival and departure checks below. A day counts as arrival or
                            // departure only when it carries the same time of day as DataArrivo or
                            // DataPartenza.
                            for (DateTime data = datainizio; data <= datafine; data = data.AddDays(1))
                            {
                                // Rows are shared across bookings. The first booking to touch a
                                // date creates its row, and later bookings add to the same row.
                                PartenzeArrivi.Model.PartenzeArrivi oggetto =
                                    lista.FirstOrDefault(x => x.Data == data);
                                if (oggetto == null)
                                {
                                    oggetto = new PartenzeArrivi.Model.PartenzeArrivi { Data = data };
                                    lista.Add(oggetto);
                                }

                                if (item.prenotazione.swGruppoEffettivo == true)
                                {
                                    #region Gruppi
                                    // On the arrival day, guests and rooms go into both Arrivi and
                                    // Totale.
                                    if (data == item.dettaglio.DataArrivo)
                                    {
                                        oggetto.GruppiPresenzeArrivi += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeArrivi += PersoneDaRegistrare;
                                        oggetto.GruppiPresenzeTotale += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeTotale += PersoneDaRegistrare;

                                        oggetto.GruppiCamereArrivi += CamereDaRegistrare;
                                        oggetto.TotaliCamereArrivi += CamereDaRegistrare;
                                        oggetto.GruppiCamereTotale += CamereDaRegistrare;
                                        oggetto.TotaliCamereTotale += CamereDaRegistrare;
                                    }

                                    // On the departure day, guests and rooms go only into Partenze
                                    // and not into Totale, so Totale counts the nights spent. In
                                    // the 8th–12th example, the 12th adds to departures only.
                                    if (data == item.dettaglio.DataPartenza)
                                    {
                                        oggetto.GruppiPresenzePartenze += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzePartenze += PersoneDaRegistrare;

                                        oggetto.GruppiCamerePartenze += CamereDaRegistrare;
                                        oggetto.TotaliCamerePartenze += CamereDaRegistrare;
                                    }

                                    // Days strictly between arrival and departure are staying days
                                    // and also add to Totale. A stay that arrives and leaves on
                                    // the same date is counted as both an arrival and a departure.
                                    if (data > item.dettaglio.DataArrivo && data < item.dettaglio.DataPartenza)
                                    {
                                        oggetto.GruppiPresenzeFermata += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeFermata += PersoneDaRegistrare;
                                        oggetto.GruppiPresenzeTotale += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeTotale += PersoneDaRegistrare;

                                        oggetto.GruppiCamereFermata += CamereDaRegistrare;
                                        oggetto.TotaliCamereFermata += CamereDaRegistrare;
                                        oggetto.GruppiCamereTotale += CamereDaRegistrare;
                                        oggetto.TotaliCamereTotale += CamereDaRegistrare;
                                    }
                                    #endregion
                                }
                                else
                                {
                                    #region Individuali
                                    // Same rules as the group branch, written to the Individuali
                                    // counters when swGruppoEffettivo is not true, including when
                                    // it is false or null.
                                    if (data == item.dettaglio.DataArrivo)
                                    {
                                        oggetto.IndividualiPresenzeArrivi += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeArrivi += PersoneDaRegistrare;
                                        oggetto.IndividualiPresenzeTotale += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeTotale += PersoneDaRegistrare;

                                        oggetto.IndividualiCamereArrivi += CamereDaRegistrare;
                                        oggetto.TotaliCamereArrivi += CamereDaRegistrare;
                                        oggetto.IndividualiCamereTotale += CamereDaRegistrare;
                                        oggetto.TotaliCamereTotale += CamereDaRegistrare;
                                    }

                                    if (data == item.dettaglio.DataPartenza)
                                    {
                                        oggetto.IndividualiPresenzePartenze += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzePartenze += PersoneDaRegistrare;

                                        oggetto.IndividualiCamerePartenze += CamereDaRegistrare;
                                        oggetto.TotaliCamerePartenze += CamereDaRegistrare;
                                    }

                                    if (data > item.dettaglio.DataArrivo && data < item.dettaglio.DataPartenza)
                                    {
                                        oggetto.IndividualiPresenzeFermata += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeFermata += PersoneDaRegistrare;
                                        oggetto.IndividualiPresenzeTotale += PersoneDaRegistrare;
                                        oggetto.TotaliPresenzeTotale += PersoneDaRegistrare;

                                        oggetto.IndividualiCamereFermata += CamereDaRegistrare;
                                        oggetto.TotaliCamereFermata += CamereDaRegistrare;
                                        oggetto.IndividualiCamereTotale += CamereDaRegistrare;
                                        oggetto.TotaliCamereTotale += CamereDaRegistrare;
                                    }
                                    #endregion
                                }
                            }
                        }
                    }
                }

            }
            // The rows are created in the order bookings are met, not by date, so they are sorted
            // here before being returned.
            ObservableCollection<PartenzeArrivi.Model.PartenzeArrivi> obj = new ObservableCollection<PartenzeArrivi.Model.PartenzeArrivi>(lista.OrderBy(o => o.Data));
            return obj;
        }

        /// <summary>
        /// Lists the coach transfers for arrival and departure flights, one row per room resource
        /// and one per room type, for each day from datainizio to datafine inclusive. An
        /// idstruttura of 0 means every property.
        /// </summary>
        internal ObservableCollection<DatoVoli> GetDatiVoli(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            var listadativoli = new ObservableCollection<DatoVoli>();
            // The airport table is read with the code "AEP" and the flight table with "VPT", once
            // for the whole range. Flights and airports are then looked up in memory by Id.
            var listaaeroporti = Libreria.TabellaParametri.LetturaTabella("AEP", new AeroPorti());
            var listavoli = Libreria.TabellaParametri.LetturaTabella("VPT", new Voli());
            // Each day gets bridator own query and context. The same detail can show up on two days,
            // once for bridator arrival flight and once for bridator departure flight.
            for (DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
            {
                // On a departure day, a resource belongs to the departing stay if bridator last night
                // is the day before. For a departure on the 15th, the match is DataFine on the
                // 14th.
                var datafinerisorsa = giorno.AddDays(-1);
                using (var context = new Libreria.DataContext.LibreriaDBContext())
                {
                    // A detail is loaded when it arrives on this day with an arrival flight set,
                    // or leaves on this day with a departure flight set. Bookings in states CA, EA
                    // and LA are left out.
                    var query = context.prenotazionidettaglio
                        .Where(predettagli => (predettagli.DataArrivo == giorno
                                              && predettagli.IdVoloArrivo != null
                                              ||
                                              predettagli.DataPartenza == giorno
                                              && predettagli.IdVoloPartenza != null)
                                              &&
                                              (predettagli.prenotazioni.Stato != "CA"
                                               && predettagli.prenotazioni.Stato != "EA"
                                               && predettagli.prenotazioni.Stato != "LA")
                                              &&
                                              (idstruttura == 0 ||
                                               predettagli.prenotazioni.IdStrutturaRicettiva == idstruttura)
                        ).Select(x => new
                        {
                            prenotazione = x.prenotazioni,
                            dettagli = x,
                            prenotazionirisorse = x.prenotazionirisorse.Select(prerisorse => new
                            {
                                prenotazionerisorsa = prerisorse,
                                risorsa = prerisorse.risorse,
                                nomeospite = prerisorse.prenotazionicomponentirisorse.OrderBy(s => s.Id).FirstOrDefault().prenotazionicomponenti.anagrafica.RagionprineVane
                            }),
                            prenotazionitipologie = x.prenotazionitipologie.Select(pretipol => new
                            {
                                prenotazionetipologia = pretipol
                            })
                        });
                    if (idstruttura != 0)
                        query = query.Where(x => x.prenotazione.IdStrutturaRicettiva == idstruttura);
                    foreach (var item in query)
                    {
                        // A detail whose flight is missing from the table, or whose airport is
                        // missing, produces no row for that direction.
                        if (item.dettagli.DataPartenza == giorno && item.dettagli.IdVoloPartenza != null)
                        {
                            var volo = listavoli.FirstOrDefault(x=>x.Id == item.dettagli.IdVoloPartenza);
                            if (volo != null)
                            {
                                var aero = listaaeroporti.FirstOrDefault(x => x.Id == volo.IdAeroporto);
                                if (aero != null)
                                {
                                    
                                    // Resources with no DataFine always match, so a stay with no
                                    // dates on its resources lists each resource once on the
                                    // departure day.
                                    foreach (var risorse in item.prenotazionirisorse.Where(x => x.prenotazionerisorsa.DataFine==null || x.prenotazionerisorsa.DataFine==datafinerisorsa))
                                    {
                                        var risorsacoach = new DatoVoli();
                                        risorsacoach.Data = giorno;
                                        // The code joins the airport and flight codes with a
                                        // hyphen, so airport "ABC" and flight "123" give
                                        // "ABC-123".
                                        risorsacoach.Codice = aero.Codice + "-" + volo.Codice;
                                        risorsacoach.Tipo = "P"; //Partenza
                                        // The coach times keep the first five characters of their
                                        // text form. Text shorter than five characters raises
                                        // ArgumentOutOfRangeException.
                                        risorsacoach.OraInizio = volo.CoachOraInizio.ToString().Substring(0, 5);
                                        risorsacoach.OraFine = volo.CoachOraFine.ToString().Substring(0, 5);
                                        risorsacoach.Camera = risorse.risorsa.Codice;
                                        // Convert.ToInt16 raises OverflowException for an order
                                        // value outside the range of a short.
                                        risorsacoach.Ordine = Convert.ToInt16(risorse.risorsa.Ordine);


                                        risorsacoach.NumeroOspiti = risorse.prenotazionerisorsa.NumeroOspiti;
                                        risorsacoach.Descrizione = item.prenotazione.Descrizione;
                                        
                                        // The row shows the booking description unless the
                                        // resource has a guest name, which takes its place.
                                        if (!String.IsNullOrEmpty(risorse.nomeospite)) risorsacoach.Descrizione = risorse.nomeospite;

                                        risorsacoach.DataArrivo = item.dettagli.DataArrivo;
                                        risorsacoach.DataPartenza = item.dettagli.DataPartenza;
                                        risorsacoach.Progressivo = item.prenotazione.Progressivo;
                                        listadativoli.Add(risorsacoach);
                                    }
                                    // Room-type rows have no Camera or Ordine. Their guest count
                                    // reads NumeroOspiti.Value, so a room type with no count
                                    // raises InvalidOperationException.
                                    foreach (var tipologiecoach in item.prenotazionitipologie)
                                    {
                                        var tipologiacoach = new DatoVoli();
                                        tipologiacoach.Data = giorno;
                                        tipologiacoach.Codice = aero.Codice + "-" + volo.Codice;
                                        tipologiacoach.Tipo = "P"; //Partenza
                                        tipologiacoach.OraInizio = volo.CoachOraInizio.ToString().Substring(0, 5);
                                        tipologiacoach.OraFine = volo.CoachOraFine.ToString().Substring(0, 5);
                                        tipologiacoach.NumeroOspiti = tipologiecoach.prenotazionetipologia.NumeroOspiti.Value;
                                        tipologiacoach.Descrizione = item.prenotazione.Descrizione;
                                        tipologiacoach.DataArrivo = item.dettagli.DataArrivo;
                                        tipologiacoach.DataPartenza = item.dettagli.DataPartenza;
                                        tipologiacoach.Progressivo = item.prenotazione.Progressivo;
                                        listadativoli.Add(tipologiacoach);
                                    }
                                }
                            }
                        }

                        // This check is separate from the departure check above. A detail that
                        // arrives and leaves on the same day with both flights set gives rows for
                        // both directions.
                        if (item.dettagli.DataArrivo == giorno && item.dettagli.IdVoloArrivo != null)
                        {
                            var volo = listavoli.FirstOrDefault(x => x.Id == item.dettagli.IdVoloArrivo);
                            if (volo != null)
                            {
                                var aero = listaaeroporti.FirstOrDefault(x => x.Id == volo.IdAeroporto);
                                if (aero != null)
                                {
                                    // On an arrival day, a resource belongs to the arriving stay
                                    // when it has no DataInizio or starts on this day.
                                    foreach (var risorse in item.prenotazionirisorse.Where(x => x.prenotazionerisorsa.DataInizio == null || x.prenotazionerisorsa.DataInizio == giorno))
                                    {
                                        var risorsacoach = new DatoVoli();
                                        risorsacoach.Data = giorno;
                                        risorsacoach.Codice = aero.Codice + "-" + volo.Codice;
                                        // "A" marks the arrival row, where departure rows use "P".
                                        risorsacoach.Tipo = "A";
                                        risorsacoach.OraInizio = volo.CoachOraInizio.ToString().Substring(0, 5);
                                        risorsacoach.OraFine = volo.CoachOraFine.ToString().Substring(0, 5);
                                        risorsacoach.Camera = risorse.risorsa.Codice;
                                        risorsacoach.Ordine = Convert.ToInt16(risorse.risorsa.Ordine);
                                        risorsacoach.NumeroOspiti = risorse.prenotazionerisorsa.NumeroOspiti;
                                        risorsacoach.Descrizione = item.prenotazione.Descrizione;
                                        if (!String.IsNullOrEmpty(risorse.nomeospite)) risorsacoach.Descrizione = risorse.nomeospite;
                                        risorsacoach.DataArrivo = item.dettagli.DataArrivo;
                                        risorsacoach.DataPartenza = item.dettagli.DataPartenza;
                                        risorsacoach.Progressivo = item.prenotazione.Progressivo;
                                        listadativoli.Add(risorsacoach);
                                    }
                                    foreach (var tipologiecoach in item.prenotazionitipologie)
                                    {
                                        var tipologiacoach = new DatoVoli();
                                        tipologiacoach.Data = giorno;
                                        tipologiacoach.Codice = aero.Codice + "-" + volo.Codice;
                                        tipologiacoach.Tipo = "A";
                                        tipologiacoach.OraInizio = volo.CoachOraInizio.ToString().Substring(0, 5);
                                        tipologiacoach.OraFine = volo.CoachOraFine.ToString().Substring(0, 5);
                                        tipologiacoach.NumeroOspiti = tipologiecoach.prenotazionetipologia.NumeroOspiti.Value;
                                        tipologiacoach.Descrizione = item.prenotazione.Descrizione;
                                        tipologiacoach.DataArrivo = item.dettagli.DataArrivo;
                                        tipologiacoach.DataPartenza = item.dettagli.DataPartenza;
                                        tipologiacoach.Progressivo = item.prenotazione.Progressivo;
                                        listadativoli.Add(tipologiacoach);
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // Rows are sorted by day, then coach start time as text, then flight code, then
            // resource order and room. Room-type rows, which have no Ordine or Camera, sort by
            // their default values within the same flight.
            var lista = new ObservableCollection<DatoVoli>(listadativoli.OrderBy(x => x.Data).ThenBy(x => x.OraInizio).ThenBy(x => x.Codice).ThenBy(x => x.Ordine).ThenBy(x => x.Camera));
            return lista;
        }

        /// <summary>
        /// Returns the channels whose Tipo equals tipofiltro, copied field by field with
        /// CopiaProprieta. The comparison runs in the database query, so matching follows the
        /// database's rules.
        /// </summary>
        internal ObservableCollection<PartenzeArrivi.Model.Canali> CaricaCanali(string tipofiltro)
        {
            var GestioneCanali = new ObservableCollection<PartenzeArrivi.Model.Canali>();
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.canali item in context.canali.Where(x => x.Tipo == tipofiltro))
                {
                    PartenzeArrivi.Model.Canali NuovoCanale = new PartenzeArrivi.Model.Canali();
                    Libreria.GestioneDB.CopiaProprieta(item, NuovoCanale);
                    GestioneCanali.Add(NuovoCanale);
                }
                // The return is inside the using block, but the list has already been filled, so
                // disposing the context afterwards does not affect it.
                return GestioneCanali;
            }
        }

        /// <summary>
        /// Returns the customers that have an htlTipoCliente set, each with its Id, code and the
        /// name from its registry record.
        /// </summary>
        internal ObservableCollection<PartenzeArrivi.Model.Clifor> CaricaClifor()
        {
            var GestioneClifor = new ObservableCollection<PartenzeArrivi.Model.Clifor>();
            using (var context = new Libreria.DataContext.LibreriaDBContext())
            {
                // An inner join, so a customer with no matching registry record is left out of the
                // list.
                var Selezione = context.clifor.Join(context.anagrafica,
                    Tclifor => Tclifor.IdAnagrafica,
                    Tanagr => Tanagr.Id,
                    (Tclifor, Tanagr) => new
                    {
                        Tclifor,
                        Tanagr
                    })
               .Where(x => x.Tclifor.htlTipoCliente != null)
               .Select(x => new
               {
                   cliforid = x.Tclifor.Id,
                   cliforcodice = x.Tclifor.Codice,
                   ragionprinevane = x.Tanagr.RagionprineVane
               })
               .ToList();
                foreach (var item in Selezione)
                {
                    PartenzeArrivi.Model.Clifor NuovoClifor = new PartenzeArrivi.Model.Clifor();
                    NuovoClifor.Id = item.cliforid;
                    NuovoClifor.Codice = item.cliforcodice;
                    NuovoClifor.RagionprineVane = item.ragionprinevane;
                    GestioneClifor.Add(NuovoClifor);
                }

                return GestioneClifor;
            }
        }
        #endregion
    }
}
