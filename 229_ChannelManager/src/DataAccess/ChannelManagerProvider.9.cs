/*
 * Data-access half of the channel manager provider: it reads contract rates into a send-parameters
 * object, maintains per-day price rows in the database, spreads availability shortfalls and
 * allotment counts in memory, and finds or cancels duplicate bookings. Each database method opens
 * and disposes its own LibreriaDBContext, so no tracked entities or state pass between calls. Rate
 * writes and deletes walk the range DataInizioAggiornamento to DataFineAggiornamento;
 * CaricaDateTariffe fills that range from the load range when it is empty. Each date in that range
 * is stored as a season row (reference → season → room type → price), so those methods depend on
 * the same chain of rows.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using ChannelManager.VVModel;
using System.Collections.ObjectModel;
using ChannelManager.Model;


namespace ChannelManager.DataAccess
{
    public partial class ChannelManagerProvider
    {
        /// <summary>
        /// Rebuilds parametriinvio.ListaPrezzi from scratch for every contract in listini and every
        /// day from DataInizio to DataFine inclusive. Rates read from the table come first, then
        /// the derived rates are appended. Contracts with no price rows add nothing. If DataInizio
        /// is after DataFine, no rates are loaded.
        /// </summary>
        internal void CaricaDateTariffe(Parametriinvio parametriinvio, ObservableCollection<Ctrhotel> listini)
        {
            parametriinvio.ListaPrezzi = new ObservableCollection<Tariffe>();
            // Holds only the rates read from the table, so the second pass uses them as its base
            // without also looping over the rates it derives itself.
            ObservableCollection<Tariffe> ListaGeneraleArrangiamenti = new ObservableCollection<Tariffe>();
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Kept as queries, not lists, so each First below sends its own lookup to the
                // database for each price row.
                var datiarrangiamenti = dbcontext.articoli.Where(x => x.htlTipoServizio == "A");
                var datituristiche = dbcontext.tipologierisorse;
                foreach (var listino in listini)
                {
                    // Loads all price rows of one contract once; the day loop then filters this
                    // in-memory list instead of querying per day.
                    var datilistino = dbcontext.ctrhotelprezzidata.Where(x => x.IdCtrhotel == listino.Id).OrderByDescending(x => x.Data).ToList();
                    if (datilistino == null || datilistino.Count == 0)
                        continue;
                    for (var giorno = parametriinvio.DataInizio; giorno <= parametriinvio.DataFine; giorno = giorno.AddDays(1))
                    {
                        // A contract may have several rows for the same day, such as one per room
                        // type, board or bed count, and each becomes its own rate.
                        foreach (var prezzigiorno in datilistino.Where(x => x.Data == giorno))
                        {
                            Tariffe tariffa = new Tariffe();
                            tariffa.Data = giorno;
                            tariffa.IdCtrHotelPrezzi = listino.Id;
                            tariffa.IdTipologieRisorse = prezzigiorno.IdTipologieRisorse;
                            // Every price row must point to an existing article whose
                            // htlTipoServizio is "A", and below to an existing room type, or First
                            // throws and the whole load stops.
                            var trovaarrangiamento = datiarrangiamenti.First(x => x.Id == prezzigiorno.IdArrangiamento);
                            tariffa.IdServizi = trovaarrangiamento.Id;
                            tariffa.Arrangiamento = trovaarrangiamento.Codice;
                            var tiporesoe = datituristiche.First(x => x.Id == prezzigiorno.IdTipologieRisorse);
                            tariffa.CodiceTipologia = tiporesoe.Codice;
                            tariffa.DescrizioneTipologia = tiporesoe.Descrizione;
                            // A null bed count is sent as 1.
                            tariffa.NumeroLetti = prezzigiorno.NumeroLetti.GetValueOrDefault(1);
                            tariffa.Valore = FunzioniNumeriche.ToDecimal(prezzigiorno.Valore);
                            // Zero-valued rates are neither sent nor used as a base for derived
                            // rates.
                            if (tariffa.Valore != 0)
                            {
                                parametriinvio.ListaPrezzi.Add(tariffa);
                                ListaGeneraleArrangiamenti.Add(tariffa);
                            }
                        }
                    }

                }
                // Second pass: every room type with TipoPrezzo "D" gets bridator own rate for each day
                // and board collected in ListaGeneraleArrangiamenti. It is never read from the
                // price table. Only rates found in the first pass are used as the base, so rates
                // derived here are never derived again.
                foreach (var trovatipologia in dbcontext.tipologierisorse.Where(x => x.TipoPrezzo == "D"))
                {
                    foreach (var trovaarrangiamento in ListaGeneraleArrangiamenti)
                    {
                        Tariffe tariffa = new Tariffe();
                        tariffa.Data = trovaarrangiamento.Data;
                        tariffa.IdCtrHotelPrezzi = trovaarrangiamento.IdCtrHotelPrezzi;
                        tariffa.IdTipologieRisorse = trovatipologia.Id;
                        tariffa.IdServizi = trovaarrangiamento.IdServizi;
                        tariffa.Arrangiamento = trovaarrangiamento.Arrangiamento;
                        // The derived rate carries the room type's Codice in DescrizioneTipologia;
                        // CodiceTipologia is left unset here.
                        tariffa.DescrizioneTipologia = trovatipologia.Codice;
                        tariffa.NumeroLetti = trovaarrangiamento.NumeroLetti;
                        //se si tratta di classificazioni e non ci sono valori si gestisce come se si trattasse di variazioni finché non sono stati definiti i prezzi di dettaglio
                        if (LibreriaHotel.VarieHotel.GetObviTix().swVariazionePrezzoBaseImporto.GetValueOrDefault())
                            tariffa.Valore = FunzioniNumeriche.AggiungiValore(trovaarrangiamento.Valore, trovatipologia.PercentualeVariazionePrezzo).Value;
                        else
                            tariffa.Valore = FunzioniNumeriche.Arrotonda(trovaarrangiamento.Valore * trovatipologia.PercentualeVariazionePrezzo.Value / 100, 2);

                        parametriinvio.ListaPrezzi.Add(tariffa);
                    }

                }
            }

            // When the update range is unset, it takes the load range, so later update and delete
            // calls cover the same days that were loaded.
            if (parametriinvio.DataInizioAggiornamento.IsNullOrZero())
                parametriinvio.DataInizioAggiornamento = parametriinvio.DataInizio;
            if (parametriinvio.DataFineAggiornamento.IsNullOrZero())
                parametriinvio.DataFineAggiornamento = parametriinvio.DataFine;
        }

        /// <summary>
        /// Writes one price line per day in the update range for the chosen room type and board
        /// under the given reference. Missing season, date, room type and price rows are created on
        /// the way, and the five price values overwrite whatever the line held.
        /// </summary>
        internal void AggiornaPrezzi(Parametriinvio parametriinvio,Ctrhotelriferimenti riferimento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Each day is bridator own season, named with bridator ISO date, under the given reference.
                // That name is the key used to find the season again, so the format must match in
                // every method that reads or writes seasons.
                for (var giorno = parametriinvio.DataInizioAggiornamento; giorno <= parametriinvio.DataFineAggiornamento; giorno = giorno.AddDays(1))
                {
                    var nomestagione = giorno.ToString("yyyy-MM-dd");
                    var stagione = dbcontext.ctrhotelstagioni
                    .FirstOrDefault(x => x.IdCtrHotelRiferimenti == riferimento.Id && x.Stagione == nomestagione);
                    ctrhotelprezzi linea;
                    if (stagione == null)
                    {
                        stagione = new ctrhotelstagioni() { IdCtrHotelRiferimenti = riferimento.Id, Stagione = nomestagione };
                        dbcontext.Add(stagione);
                        // Saved at once so the new season gets its Id, which the date and room
                        // type rows below need as a foreign key.
                        dbcontext.SaveChanges();

                        // The date row is only looked for when the season was just created, so an
                        // existing season is used as it is.
                        var data = dbcontext.ctrhoteldate
                        .FirstOrDefault(x => x.IdCtrHotelStagioni == stagione.Id && x.DataInizio == giorno);
                        if (data == null)
                        {
                            data = new ctrhoteldate() { IdCtrHotelStagioni = stagione.Id, DataInizio = giorno };
                            dbcontext.Add(data);
                            dbcontext.SaveChanges();
                        }

                    }
                    var tipologia = dbcontext.ctrhoteltipologie
                    .FirstOrDefault(x => x.IdCtrHotelStagioni == stagione.Id && x.IdTipologieRisorse == parametriinvio.Tipologia.Id);
                    if (tipologia == null)
                    {
                        tipologia = new ctrhoteltipologie() { IdCtrHotelStagioni = stagione.Id, IdTipologieRisorse = parametriinvio.Tipologia.Id };
                        dbcontext.Add(tipologia);
                        // Saved so the price line below can point to the new room type row's Id.
                        dbcontext.SaveChanges();

                    }
                    linea = dbcontext.ctrhotelprezzi.FirstOrDefault(x => x.IdCtrHotelTipologie == tipologia.Id && x.IdServizi == parametriinvio.Arrangiamento.Id);
                    if (linea == null)
                    {
                        linea = new ctrhotelprezzi() { IdCtrHotelTipologie = tipologia.Id, IdServizi = parametriinvio.Arrangiamento.Id };
                        // The new line is saved by the SaveChanges after the values are set,
                        // together with them.
                        dbcontext.Add(linea);
                    }
                    // Valore to Valore5 go to Prezzo1 to Prezzo5 in order; null values are written
                    // as they come.
                    linea.Prezzo1 = parametriinvio.Valore;
                    linea.Prezzo2 = parametriinvio.Valore2;
                    linea.Prezzo3 = parametriinvio.Valore3;
                    linea.Prezzo4 = parametriinvio.Valore4;
                    linea.Prezzo5 = parametriinvio.Valore5;
                    dbcontext.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Removes, for each day in the update range, only the price line of the chosen room type
        /// and board. Season and room type rows stay in place. Days with no matching season, room
        /// type or line are skipped, and all removals are saved together at the end.
        /// </summary>
        internal void CancellaPrezzi(Parametriinvio parametriinvio, Ctrhotelriferimenti riferimento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                //cancello i prezzi inseriti
                for (var giorno = parametriinvio.DataInizioAggiornamento; giorno <= parametriinvio.DataFineAggiornamento; giorno = giorno.AddDays(1))
                {
                    var nomestagione = giorno.ToString("yyyy-MM-dd");
                    var stagione = dbcontext.ctrhotelstagioni.FirstOrDefault(x => x.IdCtrHotelRiferimenti == riferimento.Id && x.Stagione == nomestagione);
                    if (stagione != null)
                    {
                        var tipologia = dbcontext.ctrhoteltipologie.FirstOrDefault(x => x.IdCtrHotelStagioni == stagione.Id && x.IdTipologieRisorse == parametriinvio.Tipologia.Id);
                        if (tipologia != null)
                        {
                            var linea = dbcontext.ctrhotelprezzi.FirstOrDefault(x => x.IdCtrHotelTipologie == tipologia.Id && x.IdServizi == parametriinvio.Arrangiamento.Id);
                            if (linea != null)
                                dbcontext.Remove(linea);
                        }
                    }
                }
                dbcontext.SaveChanges();
            }
        }

        /// <summary>
        /// Removes, for each day in the update range, every price line of the chosen room type,
        /// whatever the board, and then the room type row itself. The season row is kept.
        /// </summary>
        internal void CancellaTipologia(Parametriinvio parametriinvio, Ctrhotelriferimenti riferimento)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                for (var giorno = parametriinvio.DataInizioAggiornamento; giorno <= parametriinvio.DataFineAggiornamento; giorno = giorno.AddDays(1))
                {
                    var nomestagione = giorno.ToString("yyyy-MM-dd");
                    var stagione = dbcontext.ctrhotelstagioni.FirstOrDefault(x => x.IdCtrHotelRiferimenti == riferimento.Id && x.Stagione == nomestagione);
                    if (stagione != null)
                    {
                        var tipologia = dbcontext.ctrhoteltipologie.FirstOrDefault(x => x.IdCtrHotelStagioni == stagione.Id && x.IdTipologieRisorse == parametriinvio.Tipologia.Id);
                        if (tipologia != null)
                        {
                            ctrhotelprezzi linea;
                            // Each pass asks the database for one remaining line and saves its
                            // removal, so the next query no longer finds it. The loop ends when
                            // none is left.
                            while (dbcontext.ctrhotelprezzi.FirstOrDefault(x => x.IdCtrHotelTipologie == tipologia.Id) != null)
                            {
                                linea = dbcontext.ctrhotelprezzi.FirstOrDefault(x => x.IdCtrHotelTipologie == tipologia.Id);
                                if (linea != null)
                                {
                                    dbcontext.Remove(linea);
                                    dbcontext.SaveChanges();
                                }
                            }
                            // Removed only after its price lines are gone, so no price line is
                            // left pointing to a deleted room type row.
                            dbcontext.Remove(tipologia);
                            dbcontext.SaveChanges();
                        }
                    }
                }

            }
        }

        /// <summary>
        /// Works on the in-memory availability list of model.Parametriinvio and saves nothing. item
        /// must carry a non-null Residue, and it is changed in place.
        /// </summary>
        void AggiornaDisponibilitaSostitutiva(ChannelManagerVVM model, int? idTipologiaSostitutiva, Disponibilita item, DateTime giorno)
        {
            // If the substitute room type has no availability entry for that day, the shortfall
            // stays on item and the chain stops here.
            var datodispon = model.Parametriinvio.ListaDisponibilita.FirstOrDefault(x => x.Data == giorno && x.IdTipologieRisorse == idTipologiaSostitutiva);
            if (datodispon == null)
                return;
            var quantita = datodispon.Residue;

            // Covers a shortfall (negative Residue) from the substitute room type on the same day.
            // If the substitute has more than the shortfall it absorbs all of it. If not, bridator
            // whole remainder is used and the rest passes down bridator own substitute chain. With 3
            // left and a shortfall of 5, it drops to 0, item goes to -2, and the next substitute
            // is tried. A loop in the substitute chain would recurse without end while stock keeps
            // running out.
            if (quantita > Math.Abs(item.Residue.Value))
            {
                datodispon.Residue += item.Residue;
                // DaSostituzione records how much the substitute gave up, so it can be told apart
                // from its own bookings.
                datodispon.DaSostituzione += Math.Abs(item.Residue.Value);
                item.Residue = 0;
            }
            else
            {
                item.Residue += datodispon.Residue;
                datodispon.DaSostituzione += datodispon.Residue.Value;
                datodispon.Residue = 0;
                // The substitute's room type must be in model.Parametri.ListaTipologie, or First
                // throws.
                Tipologierisorse trovatipologia = model.Parametri.ListaTipologie.First(x => x.Id == datodispon.IdTipologieRisorse);
                if (trovatipologia.IdTipologiaSostitutiva != null)
                    AggiornaDisponibilitaSostitutiva(model, trovatipologia.IdTipologiaSostitutiva, item, giorno);
            }
        }

        /// <summary>
        /// Adds used units to the allotment entry of one contract in the availability record,
        /// creating the entry at 0 first if it is missing. idCtrHotel must not be null when an
        /// entry has to be created.
        /// </summary>
        private void ScaricaAllotment(Disponibilita dispon, int? idCtrHotel,int quantita)
        {
            var ctrhoteldispo = dispon.ListaAllotments.FirstOrDefault(x=>x.IdCtrhotel==idCtrHotel);
            if (ctrhoteldispo == null)
            {
                ctrhoteldispo=new DisponibilitaAllotment { IdCtrhotel=idCtrHotel.Value};
                dispon.ListaAllotments.Add(ctrhoteldispo);
            }
            ctrhoteldispo.Utilizzate += quantita;
        }

        /// <summary>
        /// Same find-or-create as ScaricaAllotment, but adds to the loaded count Caricate instead
        /// of the used count.
        /// </summary>
        private void CaricaAllotment(Disponibilita dispon, int? idCtrHotel, int quantita)
        {
            var ctrhoteldispo = dispon.ListaAllotments.FirstOrDefault(x => x.IdCtrhotel == idCtrHotel);
            if (ctrhoteldispo == null)
            {
                ctrhoteldispo = new DisponibilitaAllotment { IdCtrhotel = idCtrHotel.Value };
                dispon.ListaAllotments.Add(ctrhoteldispo);
            }
            ctrhoteldispo.Caricate += quantita;
        }

        internal void AggiornaDisponibilita(Ctrhotelriferimenti riferimento, Disponibilita dispon)
        {
        }

        /// <summary>
        /// Returns the Id of the season in force on the given date for a reference, creating a
        /// season when none starts on or before it.
        /// </summary>
        private int CercaStagione(int idriferimento, DateTime data)
        {
            ctrhoteldate datod;
            using (var dbcontext = new LibreriaDBContext())
            {
                // Finds the season whose latest start date is on or before the date. When none
                // exists, a season is created with the date as bridator name, but no date row is added.
                // A later search for a date before it will therefore create another season.
                datod = dbcontext.ctrhoteldate
            .Where(x => x.ctrhotelstagioni.IdCtrHotelRiferimenti == idriferimento && x.DataInizio <= data)
            .OrderByDescending(o => o.DataInizio)
            .FirstOrDefault();
                // The date row links to its season, so its IdCtrHotelStagioni is the season in
                // force.
                if (datod != null)
                    return datod.IdCtrHotelStagioni;
                //se non trova aggiungo la stagione
                ctrhotelstagioni stagione = new ctrhotelstagioni();
                stagione.IdCtrHotelRiferimenti = idriferimento;
                stagione.Stagione = data.ToString("yyyy-MM-dd");
                dbcontext.ctrhotelstagioni.Add(stagione);
                dbcontext.SaveChanges();
                // The Id is filled in by SaveChanges, which is why the save comes before the
                // return.
                return stagione.Id;
            }
        }

        /// <summary>
        /// Pairs confirmed ("CO") bookings that came from the channel manager with confirmed
        /// bookings entered without a channel manager id. A pair must have the same start and end
        /// date, and the manual description must contain the first word of the channel booking's
        /// description, ignoring case. For example, "Alpha group" gives "ALPHA", which matches a
        /// manual "TOUR ALPHA" on the same dates.
        /// </summary>
        internal ObservableCollection<Prenotazioni> CaricaDuplicati()
        {

            ObservableCollection<Prenotazioni> listaduplicati = new ObservableCollection<Prenotazioni>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // Projected into Prenotazioni objects and listed at once, so the matching below
                // runs in memory after the context is closed.
                var prenotazioniriferimento = dbcontext.prenotazioni
                    .Where(Tpren => Tpren.Stato == "CO" && !string.IsNullOrEmpty(Tpren.IdChannelManager))
                    .OrderBy(Tpren => Tpren.DataInizio)
                    .Select(Tpren => new Prenotazioni {Id=Tpren.Id, Progressivo= Tpren.Progressivo, Descrizione= Tpren.Descrizione, DataInizio = Tpren.DataInizio, DataFine = Tpren.DataFine,Voucher=Tpren.Voucher, IdChannelManager=Tpren.IdChannelManager, RagionprineVaneClifor = Tpren.clifor.anagrafica.RagionprineVane }).ToList();

                var prenotazioni = dbcontext.prenotazioni
                    .Where(Tpren => Tpren.Stato == "CO" && string.IsNullOrEmpty(Tpren.IdChannelManager))
                    .OrderBy(Tpren => Tpren.DataInizio)
                    .Select(Tpren => new Prenotazioni { Id = Tpren.Id, Progressivo = Tpren.Progressivo, Descrizione = Tpren.Descrizione, DataInizio = Tpren.DataInizio, DataFine = Tpren.DataFine,Voucher= Tpren.Voucher, IdChannelManager = Tpren.IdChannelManager, RagionprineVaneClifor = Tpren.clifor.anagrafica.RagionprineVane }).ToList();

                foreach (var item in prenotazioniriferimento)
                {
                    //prendo la prima parola della descrizione
                    var nome = item.Descrizione.Split(' ')[0].ToUpper();
                    //cerco se c'è un corrispondenza...in caso positivo aggiungo entrambe le prenotazioni in duplicati
                    var dup=prenotazioni.FirstOrDefault(x=>x.DataInizio==item.DataInizio &&  x.DataFine == item.DataFine && x.Descrizione.ToUpper().Contains(nome));
                    // dup only shows that a match exists; the loop below then adds every match.
                    if(dup!=null)
                    {
                        // Each channel booking is added before its matches, so the list reads as
                        // groups.
                        listaduplicati.Add(item);
                        foreach (var dup1 in prenotazioni.Where(x => x.DataInizio == item.DataInizio && x.DataFine == item.DataFine && x.Descrizione.ToUpper().Contains(nome)))
                        {
                            // Only the manual copies are preselected. A manual booking that
                            // matches more than one channel booking is added once for each, as the
                            // same object.
                            dup1.Selezione = true;
                            listaduplicati.Add(dup1);
                        }
                    }
                }

            }

            return listaduplicati;
        }

        /// <summary>
        /// Cancels bookings by setting their Stato to "CA" rather than deleting the rows. Ids no
        /// longer found are skipped, and each change is saved on its own.
        /// </summary>
        internal void CancellaDuplicati(IEnumerable<Prenotazioni> listadacancellare)
        {
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                foreach (var item in listadacancellare)
                {
                    var pren = dbcontext.prenotazioni.FirstOrDefault(x => x.Id == item.Id);
                    if (pren != null)
                    {
                        pren.Stato = "CA";
                        dbcontext.SaveChanges();
                    }
                }
            }               
        }

        /// <summary>
        /// Returns confirmed channel-manager bookings whose Progressivo is at least prg, ordered by
        /// Progressivo, as a new collection built from the query results.
        /// </summary>
        internal ObservableCollection<Prenotazioni> CaricaPrenotazioni(int prg)
        {
            ObservableCollection<Prenotazioni> ObsPrenExp = new ObservableCollection<Prenotazioni>();

            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                var prenotazioniriferimento = dbcontext.prenotazioni
                    .Where(Tpren => Tpren.Stato == "CO" && !string.IsNullOrEmpty(Tpren.IdChannelManager) && Tpren.Progressivo>=prg )
                    .OrderBy(Tpren => Tpren.Progressivo)
                    .Select(Tpren => new Prenotazioni { Id = Tpren.Id, Progressivo = Tpren.Progressivo, Descrizione = Tpren.Descrizione, DataInizio = Tpren.DataInizio, DataFine = Tpren.DataFine,Voucher=Tpren.Voucher, IdChannelManager = Tpren.IdChannelManager,RagionprineVaneClifor=Tpren.clifor.anagrafica.RagionprineVane }).ToList();

                return new ObservableCollection<Prenotazioni>(prenotazioniriferimento);
            }                    
        }

    }
}
