/*
 * Database helpers for splitting and copying bookings, each opening and disposing its own
 * LibreriaDBContext, so no tracked entities are shared between calls. Lookup methods turn a null
 * type id into 0. ControlloVoucher checks voucher uniqueness per customer. The write methods copy
 * model objects onto entities with GestioneDB.CopiaProprieta, save, then write generated ids back
 * onto the passed models so callers can use them in later writes.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Newtonsoft.Json;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Resolves a price-list hotel type row to its resource type id, returning 0 when the row
        /// is missing or its IdTipologieRisorse is null.
        /// </summary>
        internal int LeggiTipologiaListino(int? idtipologialistino)
        {
            int idtipologia = 0;
            using (var dbcontext = new LibreriaDBContext())
            {
                ctrhoteltipologie listino = dbcontext.ctrhoteltipologie.FirstOrDefault(x => x.Id == idtipologialistino);
                if (listino != null)
                    idtipologia = listino.IdTipologieRisorse ?? 0;
            };
            return idtipologia;
        }

        /// <summary>
        /// Returns the resource type id of the resource with the given code, or 0 when that id is
        /// null.
        /// </summary>
        internal int GetIdTipologia(string codicerisorsa)
        {
            int idtipologiarisorsa = 0;

            using (var dbcontext = new LibreriaDBContext())
            {
                idtipologiarisorsa = dbcontext.risorse.FirstOrDefault(x => x.Codice == codicerisorsa).IdTipologieRisorse ?? 0;
            };

            return idtipologiarisorsa;
        }

        /// <summary>
        /// Returns the next booking progressive, skipping numbers already taken. Example: the
        /// counter gives 10 and bookings hold 10, 11 and 12, so the loop stops at 13, returns it
        /// and stores 13 as the counter. When 10 is free it is returned and the counter is not
        /// written here.
        /// </summary>
        internal int AssegnaProgressivo()
        {
            int progressivo = Varie.GetNumerazione("PRENOT", 0, 0, 0, 0, "", true);

            using (var dbcontext = new LibreriaDBContext())
            {
                prenotazioni pre = dbcontext.prenotazioni.FirstOrDefault(x => x.Progressivo == progressivo);
                if (pre != null)
                {
                    // Loaded once in ascending order so the loop below probes memory instead of
                    // querying the database for each candidate number.
                    var listapresuc = new ObservableCollection<prenotazioni>(dbcontext.prenotazioni.Where(x => x.Progressivo > progressivo).OrderBy(o => o.Progressivo));
                    int progrrif = progressivo;
                    progressivo = progrrif + 1;
                    while (listapresuc.FirstOrDefault(x => x.Progressivo == progressivo) != null)
                    {
                        progrrif = progressivo;
                        progressivo = progrrif + 1;
                    };

                    Varie.PutNumerazione("PRENOT", 0, 0, 0, 0, "", progressivo);
                }

                return progressivo;
            };
        }

        /// <summary>
        /// Inserts itemd as a new detail row, then copies every charge and discount of itemdorigine
        /// under that new row.
        /// </summary>
        internal void AggiornaNuovoDettaglio(Prenotazionidettaglio itemd, Prenotazionidettaglio itemdorigine)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                prenotazioni prenotazioni = dbcontext.prenotazioni.First(x => x.Id == itemd.IdPrenotazione);

                prenotazionidettaglio newpd = new prenotazionidettaglio();
                // A zero hotel type id is stored as null instead of 0.
                if (itemd.IdCtrHotelTipologie == 0)
                    itemd.IdCtrHotelTipologie = null;
                GestioneDB.CopiaProprieta(itemd, newpd);
                dbcontext.prenotazionidettaglio.Add(newpd);
                // Saved before the children because their IdPrenotazioniDettaglio needs the
                // generated detail id, which is also written back onto itemd.
                dbcontext.SaveChanges();
                itemd.Id = newpd.Id;

                //Aggiorno DB Addebiti
                foreach (Prenotazioniaddebiti pa in itemdorigine.ListaAddebiti)
                {
                    prenotazioniaddebiti a = new prenotazioniaddebiti();
                    GestioneDB.CopiaProprieta(pa, a);
                    // Reset so the copy is inserted as a new row rather than carrying the source
                    // charge's id.
                    a.Id = 0;
                    a.IdPrenotazioniDettaglio = itemd.Id;
                    dbcontext.prenotazioniaddebiti.Add(a);
                    // Saved per charge because the generated id is needed at once for NewId, which
                    // links the source charge to bridator copy.
                    dbcontext.SaveChanges();
                    pa.NewId = a.Id;
                }

                //Aggiorno DB Sconti
                foreach (Prenotazionisconti ps in itemdorigine.ListaSconti)
                {
                    prenotazionisconti s = new prenotazionisconti();
                    GestioneDB.CopiaProprieta(ps, s);
                    // Same reset as for charges; discounts get no id link back to their source.
                    s.Id = 0;
                    s.IdPrenotazioniDettaglio = itemd.Id;
                    dbcontext.prenotazionisconti.Add(s);
                    dbcontext.SaveChanges();
                }
            };
        }

        /// <summary>
        /// Returns false when another booking of the same customer, other than idprenotazione, has
        /// the same voucher compared case-insensitively and a state other than "CA". Under licence
        /// "301" only bookings in state "CO" count.
        /// </summary>
        internal bool ControlloVoucher(int? idclifor, string voucher, int idprenotazione)
        {
            bool ok = true;

            using (var dbcontext = new LibreriaDBContext())
            {
                if (InfoGlobali.LicenzaUso == "301")
                { 
                    if (dbcontext.prenotazioni.FirstOrDefault(x => x.IdClifor == idclifor && x.Voucher.ToUpper() == voucher.ToUpper() && x.Id != idprenotazione && x.Stato != "CA"&& x.Stato=="CO") != null)
                        ok = false;
                }
                else
                {
                    if (dbcontext.prenotazioni.FirstOrDefault(x => x.IdClifor == idclifor && x.Voucher.ToUpper() == voucher.ToUpper() && x.Id != idprenotazione && x.Stato != "CA") != null)
                        ok = false;
                }
            };

            return ok;
        }

        /// <summary>
        /// Moves a component's link from the previous booking resource to the new one. When no link
        /// matches, nothing changes, though SaveChanges still runs.
        /// </summary>
        internal void AggiornaSeparaComponente(int idprenotazionicomponenti, int idprenotazionirisorseprecedente, int idprenotazionirisorse)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                prenotazionicomponentirisorse prenotazionecomponenterisorsa = dbcontext.prenotazionicomponentirisorse.FirstOrDefault(x => x.IdPrenotazioniComponenti == idprenotazionicomponenti && x.IdPrenotazioniRisorse == idprenotazionirisorseprecedente);

                if (prenotazionecomponenterisorsa != null)
                    prenotazionecomponenterisorsa.IdPrenotazioniRisorse = idprenotazionirisorse;
                dbcontext.SaveChanges();
            };
        }

        /// <summary>
        /// Updates the resource row with the model's Id, or inserts a new one when none exists. It
        /// then copies the saved Id back onto the model so callers have the generated id.
        /// </summary>
        internal void AggiornaSeparaRisorsa(Prenotazionirisorse prenotazionirisorse)
        {
            using (var dbcontext = new LibreriaDBContext())
            {
                prenotazionirisorse aggiornadb = dbcontext.prenotazionirisorse.FirstOrDefault(x => x.Id == prenotazionirisorse.Id);
                if (aggiornadb == null)
                {
                    aggiornadb = new prenotazionirisorse();
                    dbcontext.prenotazionirisorse.Add(aggiornadb);
                };

                GestioneDB.CopiaProprieta(prenotazionirisorse, aggiornadb);
                dbcontext.SaveChanges();
                prenotazionirisorse.Id = aggiornadb.Id;
            };
        }
    }
}
