/*
 * Reads reception data for a day view: accommodation structures, clients, market channels,
 * arrival-flight rows and the footer counters. Each database method opens its own
 * LibreriaDBContext, runs a query, and copies the rows into new model instances before the context
 * is disposed. The callers get detached ObservableCollections and no context outlives its call.
 * The footer totals are delegated to LibroScaricoProvider, and the flight and airport lookups come
 * from parameter tables loaded into memory before the arrival query runs.
 */
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using MovimentiDelGiorno.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using static Libreria.TabellaParametri;
using LibroScarico.DataAccess;

namespace MovimentiDelGiorno.DataAccess
{
    public class MovimentiDelGiornoProvider
    {
        public MovimentiDelGiornoProvider()
        {
        }
        /// <summary>
        /// Loads every structure, without a filter, and copies each one into a fresh
        /// Strutturericettive through CopiaProprieta.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> strutture = new();
            using (LibreriaDBContext db = new())
            {
                foreach (var s in db.strutturericettive)
                {
                    Strutturericettive str = new();
                    Libreria.GestioneDB.CopiaProprieta(s, str);
                    strutture.Add(str);
                }
            }
            return strutture;
        }
        /// <summary>
        /// Returns only clients whose htlTipoCliente is set. Including anagrafica lets
        /// RagionprineVane be copied from the linked record in the same query. The collection is
        /// returned inside the using block, but the foreach has already read every row by then.
        /// </summary>
        internal ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Clifor> clifors = new();
            using (LibreriaDBContext db = new())
            {
                var qry = from clif in db.clifor.Include("anagrafica")
                          where clif.htlTipoCliente != null
                          select clif;
                foreach (var c in qry)
                {
                    Clifor cl = new();
                    Libreria.GestioneDB.CopiaProprieta(c, cl);
                    cl.RagionprineVane = c.anagrafica.RagionprineVane;
                    clifors.Add(cl);
                }
                return clifors;
            }
        }
        /// <summary>
        /// The four counters start at zero and are filled by reference by GetDatiEsterni for the
        /// given structure and date, then copied into a new DatiPiede.
        /// </summary>
        public DatiPiede GetDatiPiede(int idstruttura, DateTime DataFiltro)
        {
            DatiPiede dati = new();
            LibroScaricoProvider libroScaricoProvider = new();
            int presenti = 0; int colazioni = 0; int pranzi = 0; int cene = 0;
            libroScaricoProvider.GetDatiEsterni(idstruttura, DataFiltro, ref presenti, ref colazioni, ref pranzi, ref cene);
            dati.Presenti = presenti; dati.Colazioni = colazioni; dati.Pranzi = pranzi; dati.Cene = cene;
            return dati;
        }
        /// <summary>
        /// Builds one row per room assigned to a booking that arrives on DataFiltro with an arrival
        /// flight.
        /// </summary>
        internal ObservableCollection<DatoVoli> GetArriviVoli(int idstruttura, DateTime DataFiltro)
        {
            ObservableCollection<DatoVoli> arriví = new();
            // The airport (AEP) and flight (VPT) tables are read into memory once, so each
            // booking's flight and airport are matched in a list rather than in the query.
            ObservableCollection<AeroPorti> aeroporti = LetturaTabella<AeroPorti>("AEP", new AeroPorti());
            ObservableCollection<Voli> voli = LetturaTabella<Voli>("VPT", new Voli());
            using (LibreriaDBContext db = new())
            {
                // DataArrivo must equal DataFiltro exactly, time part included. Bookings with
                // status CA, EA or LA are excluded. An idstruttura of 0 keeps every structure.
                // Resources count when their DataInizio is empty or equals the filter date.
                var qryPrenotazioni = from predettagli in db.prenotazionidettaglio
                                      where predettagli.DataArrivo == DataFiltro
                                      && predettagli.prenotazioni.Stato != "CA" && predettagli.prenotazioni.Stato != "EA" && predettagli.prenotazioni.Stato != "LA"
                                      && (idstruttura == 0 || predettagli.prenotazioni.IdStrutturaRicettiva == idstruttura)
                                      && predettagli.IdVoloArrivo != null
                                      select new { prenotazione = predettagli.prenotazioni, dettagli = predettagli, clifor = predettagli.prenotazioni.clifor, 
                                          prenotazionirisorse = from prerisorse in predettagli.prenotazionirisorse 
                                                                where prerisorse.DataInizio == null || prerisorse.DataInizio == DataFiltro 
                                                                select new { prenotazionerisorsa = prerisorse, risorsa = prerisorse.risorse } };
                // With idstruttura 0 the query is left as it is; otherwise it is restricted to
                // that structure.
                if (idstruttura != 0) qryPrenotazioni = qryPrenotazioni.Where(x => x.prenotazione.IdStrutturaRicettiva == idstruttura);
                foreach (var item in qryPrenotazioni)
                {
                    // A booking whose flight or airport id has no match in the loaded tables
                    // produces no rows and raises no error.
                    Voli volo = voli.FirstOrDefault(x => x.Id == item.dettagli.IdVoloArrivo);
                    if (volo != null)
                    {
                        AeroPorti AEP = aeroporti.FirstOrDefault(x => x.Id == volo.IdAeroporto);
                        if (AEP != null)
                        {
                            // A booking with two matching rooms gives two DatoVoli with the same
                            // flight data and different room and guest counts.
                            foreach (var risorse in item.prenotazionirisorse)
                            {
                                DatoVoli datoVoli = new();
                                datoVoli.CodiceAeroporto = AEP.Codice;
                                datoVoli.CodiceVolo = volo.Codice;
                                // Keeps the first five characters of the time text, so a value
                                // printed as 08:30:00 becomes 08:30.
                                datoVoli.OraInizio = volo.CoachOraInizio.ToString().Substring(0, 5);
                                datoVoli.OraFine = volo.CoachOraFine.ToString().Substring(0, 5);
                                datoVoli.Camera = risorse.risorsa.Codice;
                                datoVoli.Ordine = Libreria.FunzioniNumeriche.ToInt((int?)risorse.risorsa.Ordine);
                                datoVoli.NumeroOspiti = risorse.prenotazionerisorsa.NumeroOspiti;
                                // The colour is set only when the client has a non-empty board
                                // colour; otherwise DatoVoli keeps bridator own default.
                                if (!string.IsNullOrEmpty(item.clifor.htlColoreTableau)) datoVoli.Colore = item.clifor.htlColoreTableau;
                                arriví.Add(datoVoli);
                            }
                        }
                    }
                }
            }

            return arriví;
        }
        /// <summary>
        /// Market channels are the canali rows with Tipo "M". Only Id and Descrizione are copied
        /// into each new Canali.
        /// </summary>
        public ObservableCollection<Canali> CaricaMercati()
        {
            ObservableCollection<Canali> Canali = new();
            using (LibreriaDBContext db = new())
            {
                var qry = from m in db.canali
                          where m.Tipo == "M"
                          select m;
                foreach (var item in qry)
                {
                    Canali canal = new()
                    {
                        Id = item.Id,
                        Descrizione = item.Descrizione
                    };
                    Canali.Add(canal);
                }
            }
            return Canali;
        }
    }
}
