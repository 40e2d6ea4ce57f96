/*
 * Reads meal data for the Costopasti module from LibreriaDBContext and returns it as new model
 * objects filled through GestioneDB.CopiaProprieta. Every method opens its own short-lived
 * context, and the class keeps no state between calls. GetStrutturaRicettiva maps an activity id
 * to a strutturericettive Id, the same kind of key that GetPastiErogati uses to filter
 * pastierogati. LeggiCoperti does not use LINQ. It runs parameterised SQL that sums covers per
 * meal over two groups of charge rows and accumulates them into one PastiErogati row.
 */
using System;
using System.Linq;
using System.Collections.ObjectModel;
using Libreria;
using Costopasti.Model;
using System.Data.Common;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Costopasti.DataAccess
{
    public class CostopastiProvider
    {
        #region Metodi esterni
        /// <summary>
        /// Enumerates the whole tipologiapasti set inside the using block, so the query runs and
        /// finishes before the context is disposed. Each row becomes a new Tipologiapasti handed to
        /// CopiaProprieta. An empty table gives an empty collection, never null.
        /// </summary>
        internal ObservableCollection<Tipologiapasti> GetTipologiePasti()
        {
            ObservableCollection<Tipologiapasti> TipologiapastiCollection = new ObservableCollection<Tipologiapasti>();

            using (var dbContext = new LibreriaDBContext())
            {
                var tipologiacollegati = dbContext.tipologiapasti;
                foreach (var x in tipologiacollegati)
                {
                    Tipologiapasti p = new Tipologiapasti();
                    GestioneDB.CopiaProprieta<Libreria.Model.tipologiapasti, Tipologiapasti>(x, p);
                    TipologiapastiCollection.Add(p);
                }
            }

            return TipologiapastiCollection;
        }
        /// <summary>
        /// Same pattern as GetTipologiePasti, applied to risorse. There is no filter or ordering,
        /// so rows arrive in whatever order the database returns them.
        /// </summary>
        internal ObservableCollection<ListaRisorse> GetRisorse()
        {
            ObservableCollection<ListaRisorse> RisorseCollection = new ObservableCollection<ListaRisorse>();

            using (var dbContext = new LibreriaDBContext())
            {
                var risorse = dbContext.risorse;
                foreach (var x in risorse)
                {
                    ListaRisorse p = new ListaRisorse();
                    GestioneDB.CopiaProprieta<Libreria.Model.risorse, ListaRisorse>(x, p);
                    RisorseCollection.Add(p);
                }
            }
            return RisorseCollection;
        }
        /// <summary>
        /// Returns 0 when no structure has the given activity id, so callers must treat 0 as not
        /// found. If several rows match, FirstOrDefault takes whichever the database returns first,
        /// because no ordering is applied.
        /// </summary>
        internal int GetStrutturaRicettiva(int? idattivita)
        {
            var idstruttura = 0;
            using (var dbContext = new LibreriaDBContext())
            {
                var struttura = dbContext.strutturericettive.FirstOrDefault(x => x.IdAttivita == idattivita);
                if (struttura != null)
                    idstruttura = struttura.Id;
            }
            return idstruttura;
        }
        /// <summary>
        /// Both date bounds are inclusive. If StampaDataFine carries a midnight time, rows stamped
        /// later that same day fall outside the range.
        /// </summary>
        internal ObservableCollection<Pastierogati> GetPastiErogati(DateTime StampaDataInizio, DateTime StampaDataFine, int IdStrutturaRicettiva)
        {
            ObservableCollection<Pastierogati> PastiErogatiCollection = new ObservableCollection<Pastierogati>();

            using (var dbContext = new LibreriaDBContext())
            {
                var pasticollegati = dbContext.pastierogati.Where(pasti => Object.Equals(pasti.IdStrutturaRicettiva, IdStrutturaRicettiva)).Where(pasti => pasti.DataErogazione >= StampaDataInizio && pasti.DataErogazione <= StampaDataFine);
                // Projecting to an anonymous type fetches only these seven columns. ToList runs
                // the query while the context is still open, and CopiaProprieta then fills each
                // Pastierogati, which has properties with the same names.
                var gruppilist = pasticollegati.Select(pasti => new
                {
                    pasti.Id,
                    pasti.IdStrutturaRicettiva,
                    pasti.DataErogazione,
                    pasti.IdTipologiaPasti,
                    pasti.PastiColazione,
                    pasti.PastiPranzo,
                    pasti.PastiCena
                }).ToList();
                foreach (var x in gruppilist)
                {
                    Pastierogati p = new Pastierogati();
                    GestioneDB.CopiaProprieta(x, p);
                    PastiErogatiCollection.Add(p);
                }

                // The return sits inside the using block, but the list is already materialised, so
                // disposing the context afterwards leaves the returned collection intact.
                return PastiErogatiCollection;
            }
        }
        /// <summary>
        /// Builds one summary row whose three meal fields hold the sum of coperti for charge rows
        /// in the inclusive date window, taken per meal code. B feeds PastiColazione, L feeds
        /// PastiPranzo and D feeds PastiCena.
        /// </summary>
        internal PastiErogati LeggiCoperti(DateTime datainizio, DateTime datafine)
        {
            PastiErogati p = new PastiErogati();
            p.Descrizione = "Coperti";

            string sSQLCercaDatiCorrispettivi = string.Empty;
            // Scratch values shared by all six queries below. dboccupazionecoperto is reset to 0
            // before each read, so a NULL sum adds 0 instead of carrying over the previous meal's
            // total.
            decimal? dboccupazionecoperto = 0;
            int? dboccupazionecoperto1 = null;
            int? dboccupazionecoperto2 = null;
            int? dboccupazionecoperto3 = null;

            // First group: charge rows with a till set (idcassa not null). Dates and the meal code
            // go in as parameters, never into the SQL text.
            sSQLCercaDatiCorrispettivi += "select sum(coperti) as coperti from gestionepuntiaddebito ";
            sSQLCercaDatiCorrispettivi += "where Coperti is not null and idcassa is not null ";
            sSQLCercaDatiCorrispettivi += "      and DataRegistrazione >= @datainizio and DataRegistrazione <= @datafine and pasto = @pasto";
            using (var dbContext = new LibreriaDBContext())
            {
                using (DbCommand dbCommand = dbContext.Database.GetDbConnection().CreateCommand())
                {
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "B", System.Data.DbType.String));
                    // OpenConnection is called before every ExecuteReader, and each reader is
                    // closed before the same command runs again.
                    dbContext.Database.OpenConnection();
                    using (var reader = dbCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            dboccupazionecoperto = 0;
                            // SUM over no matching rows still returns one row holding NULL, so
                            // HasRows is true. This check is what keeps the added value at 0 in
                            // that case.
                            if (reader["coperti"] != DBNull.Value)
                            {
                                // Unboxing to int? succeeds only if the provider returns the sum
                                // as an Int32. Any other numeric type throws InvalidCastException
                                // here.
                                dboccupazionecoperto1 = (int?)reader["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto1 == null ? (decimal?)null : (decimal)dboccupazionecoperto1;
                            }
                            // AggiungiValore receives the current field and this sum, so the
                            // second group below builds on whatever this pass stores.
                            p.PastiColazione = FunzioniNumeriche.AggiungiValore(p.PastiColazione, dboccupazionecoperto);
                        }
                        reader.Close();
                    }
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    // Clearing and re-adding all three parameters lets the same command run again
                    // with only @pasto changed. Without Clear, the same parameter names would be
                    // added a second time.
                    dbCommand.Parameters.Clear();
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "L", System.Data.DbType.String));
                    dbContext.Database.OpenConnection();
                    using (var reader1 = dbCommand.ExecuteReader())
                    {
                        if (reader1.HasRows)
                        {
                            reader1.Read();
                            dboccupazionecoperto = 0;
                            if (reader1["coperti"] != DBNull.Value)
                            {
                                dboccupazionecoperto2 = (int?)reader1["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto2 == null ? (decimal?)null : (decimal)dboccupazionecoperto2;
                            }
                            p.PastiPranzo = FunzioniNumeriche.AggiungiValore(p.PastiPranzo, dboccupazionecoperto);
                        }
                        reader1.Close();
                    }
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    dbCommand.Parameters.Clear();
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "D", System.Data.DbType.String));
                    dbContext.Database.OpenConnection();
                    using (var reader2 = dbCommand.ExecuteReader())
                    {
                        if (reader2.HasRows)
                        {
                            reader2.Read();
                            dboccupazionecoperto = 0;
                            if (reader2["coperti"] != DBNull.Value)
                            {
                                dboccupazionecoperto3 = (int?)reader2["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto3 == null ? (decimal?)null : (decimal)dboccupazionecoperto3;
                            }
                            p.PastiCena = FunzioniNumeriche.AggiungiValore(p.PastiCena, dboccupazionecoperto);
                        }
                        reader2.Close();
                    }
                }
            }
            // Second group: charge rows with no till whose booking, reached through components and
            // details, has Stato 'EA'. A row that fails any inner join is dropped. For example,
            // lunch rows of 4 and 8 coperti in the window sum to 12 here, which is then added onto
            // the first group's lunch value.
            sSQLCercaDatiCorrispettivi = string.Empty;
            sSQLCercaDatiCorrispettivi += "select sum(coperti) as coperti from gestionepuntiaddebito ";
            sSQLCercaDatiCorrispettivi += "inner join prenotazionicomponenti on prenotazionicomponenti.id = gestionepuntiaddebito.IdPrenotazioniComponenti ";
            sSQLCercaDatiCorrispettivi += "inner join prenotazionidettaglio on prenotazionidettaglio.id = prenotazionicomponenti.IdPrenotazioniDettaglio ";
            sSQLCercaDatiCorrispettivi += "inner join prenotazioni on prenotazioni.id = prenotazionidettaglio.IdPrenotazione ";
            sSQLCercaDatiCorrispettivi += "where Coperti is not null and idcassa is null and prenotazioni.Stato='EA' ";
            sSQLCercaDatiCorrispettivi += "      and DataRegistrazione >= @datainizio and DataRegistrazione <= @datafine and pasto = @pasto";
            // A fresh context so the second query set runs on bridator own connection.
            using (var dbContext1 = new LibreriaDBContext())
            {
                using (DbCommand dbCommand = dbContext1.Database.GetDbConnection().CreateCommand())
                {
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "B", System.Data.DbType.String));
                    dbContext1.Database.OpenConnection();
                    using (var reader = dbCommand.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            dboccupazionecoperto = 0;
                            if (reader["coperti"] != DBNull.Value)
                            {
                                dboccupazionecoperto1 = (int?)reader["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto1 == null ? (decimal?)null : (decimal)dboccupazionecoperto1;
                            }
                            p.PastiColazione = FunzioniNumeriche.AggiungiValore(p.PastiColazione, dboccupazionecoperto);
                        }
                        reader.Close();
                    }
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    dbCommand.Parameters.Clear();
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "L", System.Data.DbType.String));
                    dbContext1.Database.OpenConnection();
                    using (var reader1 = dbCommand.ExecuteReader())
                    {
                        if (reader1.HasRows)
                        {
                            reader1.Read();
                            dboccupazionecoperto = 0;
                            if (reader1["coperti"] != DBNull.Value)
                            {
                                dboccupazionecoperto2 = (int?)reader1["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto2 == null ? (decimal?)null : (decimal)dboccupazionecoperto2;
                            }
                            p.PastiPranzo = FunzioniNumeriche.AggiungiValore(p.PastiPranzo, dboccupazionecoperto);
                        }
                        reader1.Close();
                    }
                    dbCommand.CommandText = sSQLCercaDatiCorrispettivi;
                    dbCommand.Parameters.Clear();
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainizio, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", datafine, System.Data.DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@pasto", "D", System.Data.DbType.String));
                    dbContext1.Database.OpenConnection();
                    using (var reader2 = dbCommand.ExecuteReader())
                    {
                        if (reader2.HasRows)
                        {
                            reader2.Read();
                            dboccupazionecoperto = 0;
                            if (reader2["coperti"] != DBNull.Value)
                            {
                                dboccupazionecoperto3 = (int?)reader2["coperti"];
                                dboccupazionecoperto = dboccupazionecoperto3 == null ? (decimal?)null : (decimal)dboccupazionecoperto3;
                            }
                            p.PastiCena = FunzioniNumeriche.AggiungiValore(p.PastiCena, dboccupazionecoperto);
                        }
                        reader2.Close();
                    }
                }
            }
            // Each meal count ends as the sum of both passes; a field stays null only if bridator query
            // returned no row.
            return p;
        }
        #endregion
    }
}
