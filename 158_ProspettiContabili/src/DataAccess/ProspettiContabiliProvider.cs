/*
 * Reads company data through LibreriaDBContext and turns it into observable model collections for
 * the accounting summaries: cost centres, activities with their positions, employment
 * relationships, positions, interfacing rows and saved summaries with their details. The CIG
 * amounts are computed by raw SQL over authorisation details, limited to authorisations of Tipo
 * 'A' in year gpc.Anno with Mese between gpc.DalMese and gpc.AlMese inclusive. They come either as
 * one rounded total, company-wide or per activity, or as one row per detail with a cost centre,
 * left for the caller to group. Each method opens and disposes its own context, so calls share no
 * state and can run in any order. Aggiorna and Cancella write interfacing rows, and Aggiorna
 * copies the saved key back onto the model.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Libreria.PagamentoStipendi;
using Microsoft.EntityFrameworkCore;
using ProspettiContabili.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace ProspettiContabili.DataAccess
{
    public partial class ProspettiContabiliProvider
    {
        #region Procedure Private

        /// <summary>
        /// Passes no company or other filter to GestioneDB.CaricaDati. The result is whatever that
        /// helper loads for the entity and model pair.
        /// </summary>
        private ObservableCollection<Model.Centricosto> ListaCentriCosto()
        {
            return GestioneDB.CaricaDati<Model.Centricosto, Libreria.Model.centricosto>();
        }

        /// <summary>
        /// Builds one model per activity of the company. The loop reads item.aziendeattivitaenti
        /// and then item2.aziendeenti, so both Include paths must stay or those navigations may not
        /// be loaded.
        /// </summary>
        private ObservableCollection<Model.Aziendeattivita> ListaAttivita(int idazienda)
        {
            ObservableCollection<Model.Aziendeattivita> result = new ObservableCollection<Model.Aziendeattivita>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (aziendeattivita item in ctx.aziendeattivita.Include("aziendeattivitaenti").Include("aziendeattivitaenti.aziendeenti").Where(z => z.IdAziende == idazienda))
                {
                    Model.Aziendeattivita aa = new Model.Aziendeattivita();
                    // The copied scalar values do not cover the position list. That list is built
                    // by hand right below.
                    GestioneDB.CopiaProprieta<Libreria.Model.aziendeattivita, Model.Aziendeattivita>(item, aa);
                    
                    aa.ListaPosizioni = new ObservableCollection<Model.Aziendeposizioni>();
                    // Each activity gets bridator own new position objects, so a position linked to two
                    // activities appears as two separate instances.
                    foreach (aziendeattivitaenti item2 in item.aziendeattivitaenti)
                    {
                        // Only Id, Matricola and Descrizione are filled. Ente stays unset here,
                        // unlike in GetListaPosizioni.
                        Model.Aziendeposizioni ap = new Model.Aziendeposizioni();
                        ap.Id = item2.aziendeenti.Id;
                        ap.Matricola = item2.aziendeenti.Matricola;
                        ap.Descrizione = item2.aziendeenti.Descrizione;
                        aa.ListaPosizioni.Add(ap);
                    }

                    result.Add(aa);
                }
            }

            return result;
        }

        /// <summary>
        /// Returns the company's employment relationships. Each one carries a reduced Anagrafica
        /// that holds only the registry Id and RagionprineVane.
        /// </summary>
        private ObservableCollection<Model.RapportiLavoro> ListaRapportiLavoro(int idazienda)
        {
            ObservableCollection<Model.RapportiLavoro> ListaRapportiLavoro = new ObservableCollection<Model.RapportiLavoro>();

            IQueryable<Model.RapportiLavoro> Ldati;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The join with anagrafica keeps only relationships that have a matching registry
                // row, and only Id and RagionprineVane are projected.
                Ldati = ctx.rapportilavoro.Join(ctx.anagrafica, Trl => Trl.IdAnagrafica, Tanag => Tanag.Id, (Trl, Tanag) => new { Trl, Tanag })
                    .Where(h => h.Trl.IdAzienda == idazienda).Select(x => new Model.RapportiLavoro()
                {
                    Id =x.Trl.Id,
                    ProgressivoAssunzione = x.Trl.ProgressivoAssunzione,
                    Anagrafica = new GestioneAnagrafica.Model.Anagrafica()
                    {
                        Id = x.Tanag.Id,
                         RagionprineVane= x.Tanag.RagionprineVane
                    }
                });

                // Enumerating Ldati is what runs the query, so the loop must stay inside the using
                // block. Ldati is only a query and cannot be read after the context is disposed.
                // The copies are new RapportiLavoro objects, but each one reuses the Anagrafica
                // instance built by the projection.
                foreach (Model.RapportiLavoro item in Ldati)
                {
                    Model.RapportiLavoro rlav = new Model.RapportiLavoro();
                    rlav.Id = item.Id;
                    rlav.ProgressivoAssunzione = item.ProgressivoAssunzione;
                    rlav.Anagrafica = item.Anagrafica;
                    
                    ListaRapportiLavoro.Add(rlav);
                }
            }
            return ListaRapportiLavoro;
        }


        /// <summary>
        /// Returns the authorised CIG amount of one activity for the period. Each detail
        /// contributes ImportoIndennita / OreIndennita * Ore: an allowance of 600 over 80 allowance
        /// hours with 40 authorised hours adds 600 / 80 * 40 = 300. The inner join on aziendeenti
        /// drops details whose authorisation has no matching position row, even though no column of
        /// it is used.
        /// </summary>
        private decimal GetCIGAttivita(GestioneProspettoContabile gpc,int idattivita)
        {
            decimal result = 0;
            
            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                using (DbConnection connection = ctx.Database.GetDbConnection()) {
                    connection.Open();
                    string query = string.Format(@"select sum(cedolinieventicalcoli.ImportoIndennita/cedolinieventi.OreIndennita*autorizzazionecigdettaglio.Ore) as Importo from autorizzazionecigdettaglio
inner join autorizzazionicig on autorizzazionicig.Id = autorizzazionecigdettaglio.IdAutorizzazioneCIG
inner join aziendeenti on aziendeenti.Id = autorizzazionicig.IdAziendeEnti
inner join cedolinieventicalcoli on cedolinieventicalcoli.Id = autorizzazionecigdettaglio.IdCedoliniEventiCalcoli
inner join cedolinieventi on cedolinieventi.id = cedolinieventicalcoli.IdCedoliniEventi
inner join cedolini on cedolini.Id = cedolinieventicalcoli.IdCedolini
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
where rapportilavorovarianti.IdAziendeAttivita = @idattivita and autorizzazionicig.Anno = @anno and autorizzazionicig.Mese >= @meseinizio and autorizzazionicig.Mese <= @mesefine and autorizzazionicig.Tipo = 'A'");

                    using (DbCommand command = connection.CreateCommand()) {
                        command.CommandText = query;                    
                        // Unlike the other queries, these parameters declare SqlDbType.Int
                        // explicitly rather than letting it be inferred from the value.
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idattivita", SqlDbType.Int) { Value = idattivita });
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@anno", SqlDbType.Int) { Value = gpc.Anno });
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@meseinizio", SqlDbType.Int) { Value = gpc.DalMese });
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@mesefine", SqlDbType.Int) { Value = gpc.AlMese });
                        command.CommandTimeout = 300;
                        using (DbDataReader reader = command.ExecuteReader()) {
                            // An aggregate with no GROUP BY always yields exactly one row. When
                            // nothing matches, SUM gives NULL, which the DBNull test turns into a
                            // result of 0.
                            reader.Read();
                            if (reader != null) {
                                if ((reader["Importo"] != System.DBNull.Value)) {
                                    // Unboxing needs the sum to come back as a SQL decimal. Any
                                    // other numeric type makes this cast throw.
                                    result = ((decimal)reader["Importo"]);
                                }
                            }
                            reader.Close();
                        }
                    }
                }
            }

            // The raw sum keeps full precision and is rounded to two decimals only here, once,
            // rather than per detail.
            return FunzioniNumeriche.Arrotonda(result, 2);
        }

        /// <summary>
        /// Lists authorised CIG per detail for the whole company, scoped through
        /// rapportilavoro.IdAzienda. Columns are read by position 0 to 8, so the select list and
        /// the ordinals below must change together.
        /// </summary>
        private ObservableCollection<DatiCIG> GetCIGCentriCosto(GestioneProspettoContabile gpc)
        {
            ObservableCollection<DatiCIG> result = new ObservableCollection<DatiCIG>();
            
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                using (DbConnection connection = ctx.Database.GetDbConnection()) {
                    connection.Open();
                    string query = string.Format(@"select cedolini.IdCentroCosto, cedolinieventicalcoli.ImportoIndennita, autorizzazionecigdettaglio.Ore, autorizzazionicig.swContributoAddizionale, autorizzazionicig.ContributoAddizionaleDlgs1482015, contratti.NumeroMensilita, cedolini.RetribuzioneTeorica, cedolini.OreLavorabili, qualifiche.QualificaAssicurativa from autorizzazionecigdettaglio
inner join autorizzazionicig on autorizzazionicig.Id = autorizzazionecigdettaglio.IdAutorizzazioneCIG
inner join aziendeenti on aziendeenti.Id = autorizzazionicig.IdAziendeEnti
inner join cedolinieventicalcoli on cedolinieventicalcoli.Id = autorizzazionecigdettaglio.IdCedoliniEventiCalcoli
inner join cedolini on cedolini.Id = cedolinieventicalcoli.IdCedolini
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
inner join contratti on contratti.Id = rapportilavorovarianti.IdContratto
inner join qualifiche on qualifiche.Id = rapportilavorovarianti.IdQualifica
inner join rapportilavoro on rapportilavoro.Id = rapportilavorovarianti.IdRapportoLavoro
where rapportilavoro.IdAzienda = @idazienda and autorizzazionicig.Anno = @anno and autorizzazionicig.Mese >= @meseinizio and autorizzazionicig.Mese <= @mesefine and autorizzazionicig.Tipo = 'A'");

                    using (DbCommand command = connection.CreateCommand()) {
                        command.CommandText = query;
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idazienda", gpc.Azienda.Id));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@anno", gpc.Anno));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@meseinizio", gpc.DalMese));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@mesefine", gpc.AlMese));
                        command.CommandTimeout = 300;
                        using (DbDataReader reader = command.ExecuteReader()) {                            
                            while (reader.Read())
                            {
                                // Rows without a cost centre are skipped entirely and never reach
                                // the result.
                                if (!reader.IsDBNull(0))
                                {
                                    DatiCIG item = new DatiCIG();
                                    item.IdCentroCosto = reader.GetInt32(0);
                                    // A NULL QualificaAssicurativa makes GetString throw, so the
                                    // column is expected to be filled.
                                    item.QualificaAssicurativa = reader.GetString(8);
                                    // CIGAutorizzata receives the raw ImportoIndennita of the
                                    // calculation row. It is not scaled by hours as it is in the
                                    // summed queries.
                                    item.CIGAutorizzata = reader.GetDecimal(1);

                                    // The extra contribution is computed only when
                                    // swContributoAddizionale is non-null and true. Otherwise
                                    // Addizionale keeps whatever default DatiCIG gives it.
                                    if (!reader.IsDBNull(3))
                                    {
                                        if (reader.GetBoolean(3))
                                        {
                                            decimal addizionale = 0;

                                            decimal OreAutorizzate = reader.GetDecimal(2);
                                            decimal RetribuzioneTeorica = reader.GetDecimal(6);
                                            // The typed getters do not convert.
                                            // ContributoAddizionaleDlgs1482015 must be a smallint
                                            // and NumeroMensilita a tinyint, or these reads throw
                                            // InvalidCastException.
                                            decimal ContributoAddizionale = (decimal)reader.GetInt16(4);
                                            byte NumeroMensilita = reader.GetByte(5);

                                            decimal OreLavorabili = reader.GetDecimal(7);

                                            // The monthly theoretical pay is spread over the
                                            // number of monthly payments the contract grants and
                                            // brought back to a twelve-month basis, so a
                                            // 13-payment contract gives a higher monthly figure
                                            // than bridator nominal pay.
                                            decimal totXOre = RetribuzioneTeorica * NumeroMensilita / 12;

                                            // An OreLavorabili of zero makes this decimal division
                                            // throw DivideByZeroException.
                                            totXOre = totXOre / OreLavorabili;

                                            totXOre = FunzioniNumeriche.Arrotonda(totXOre * OreAutorizzate, 2);

                                            // Worked example: pay 1800 with 13 payments gives 1800
                                            // * 13 / 12 = 1950. Dividing by 168 workable hours
                                            // gives 11.607142…, and times 40 hours that is
                                            // 464.2857…, rounded to 464.29. A rate of 9 then gives
                                            // 464.29 * 9 / 100 = 41.7861, rounded to 41.79.
                                            // Math.Round rounds exact midpoints to even here, so
                                            // 0.125 becomes 0.12.
                                            addizionale = Math.Round((totXOre * ContributoAddizionale) / 100, 2);

                                            item.Addizionale = addizionale;
                                        }
                                    }

                                    result.Add(item);
                                }
                            }
                            reader.Close();
                        }
                    }
                }
            }

            return result;
        }


        /// <summary>
        /// Returns the company-wide amount for non-authorised hours, using the same per-detail
        /// formula as GetCIGAttivita with OreNonAutorizzate in place of Ore. Company scope comes
        /// through aziendeattivita.IdAziende, so only details whose variant points to an activity
        /// of that company are counted.
        /// </summary>
        private decimal GetCIGNonAutorizzata(GestioneProspettoContabile gpc)
        {
            decimal result = 0;

            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                using (DbConnection connection = ctx.Database.GetDbConnection()) {
                    connection.Open();

                    string query = string.Format(@"select sum(cedolinieventicalcoli.ImportoIndennita/cedolinieventi.OreIndennita*autorizzazionecigdettaglio.OreNonAutorizzate) as Importo from autorizzazionecigdettaglio
inner join autorizzazionicig on autorizzazionicig.Id = autorizzazionecigdettaglio.IdAutorizzazioneCIG
inner join aziendeenti on aziendeenti.Id = autorizzazionicig.IdAziendeEnti
inner join cedolinieventicalcoli on cedolinieventicalcoli.Id = autorizzazionecigdettaglio.IdCedoliniEventiCalcoli
inner join cedolinieventi on cedolinieventi.id = cedolinieventicalcoli.IdCedoliniEventi
inner join cedolini on cedolini.Id = cedolinieventicalcoli.IdCedolini
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
inner join aziendeattivita on aziendeattivita.Id = rapportilavorovarianti.IdAziendeAttivita
where aziendeattivita.IdAziende = @idazienda and autorizzazionicig.Anno = @anno and autorizzazionicig.Mese >= @meseinizio and autorizzazionicig.Mese <= @mesefine and autorizzazionicig.Tipo = 'A' and autorizzazionecigdettaglio.OreNonAutorizzate is not null");

                    using (DbCommand command = connection.CreateCommand()) {
                        command.CommandText = query;
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idazienda", gpc.Azienda.Id));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@anno", gpc.Anno));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@meseinizio", gpc.DalMese));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@mesefine", gpc.AlMese));
                        command.CommandTimeout = 300;
                        using (DbDataReader reader = command.ExecuteReader()) {
                            reader.Read();
                            if (reader != null)
                            {
                                // No matching detail means a NULL sum, and the method then returns
                                // 0.
                                if ((reader["Importo"] != System.DBNull.Value))
                                {
                                    result = ((decimal)reader["Importo"]);
                                }
                            }
                            reader.Close();
                        }
                    }
                }
            }

            return FunzioniNumeriche.Arrotonda(result, 2);
        }

        /// <summary>
        /// Per-activity version of GetCIGNonAutorizzata. Its filter and formula match
        /// GetCIGAttivita, except that OreNonAutorizzate replaces Ore and rows where it is NULL are
        /// excluded.
        /// </summary>
        private decimal GetCIGNonAutorizzataAttivita(GestioneProspettoContabile gpc,int idattivita)
        {
            decimal result = 0;

            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                using (DbConnection connection = ctx.Database.GetDbConnection()) {
                    connection.Open();

                    string query = string.Format(@"select sum(cedolinieventicalcoli.ImportoIndennita/cedolinieventi.OreIndennita*autorizzazionecigdettaglio.OreNonAutorizzate) as Importo from autorizzazionecigdettaglio
inner join autorizzazionicig on autorizzazionicig.Id = autorizzazionecigdettaglio.IdAutorizzazioneCIG
inner join aziendeenti on aziendeenti.Id = autorizzazionicig.IdAziendeEnti
inner join cedolinieventicalcoli on cedolinieventicalcoli.Id = autorizzazionecigdettaglio.IdCedoliniEventiCalcoli
inner join cedolinieventi on cedolinieventi.id = cedolinieventicalcoli.IdCedoliniEventi
inner join cedolini on cedolini.Id = cedolinieventicalcoli.IdCedolini
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
where rapportilavorovarianti.IdAziendeAttivita = @idattivita and autorizzazionicig.Anno = @anno and autorizzazionicig.Mese >= @meseinizio and autorizzazionicig.Mese <= @mesefine and autorizzazionicig.Tipo = 'A' and autorizzazionecigdettaglio.OreNonAutorizzate is not null");

                    using (DbCommand command = connection.CreateCommand()) {
                        command.CommandText = query;
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idattivita", idattivita));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@anno", gpc.Anno));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@meseinizio", gpc.DalMese));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@mesefine", gpc.AlMese));
                        command.CommandTimeout = 300;
                        using (DbDataReader reader = command.ExecuteReader()) {
                            reader.Read();
                            if (reader != null)
                            {
                                if ((reader["Importo"] != System.DBNull.Value))
                                {
                                    result = ((decimal)reader["Importo"]);
                                }
                            }
                            reader.Close();
                        }
                    }
                }
            }
            return FunzioniNumeriche.Arrotonda(result, 2);
        }

        /// <summary>
        /// Mirrors GetCIGCentriCosto row for row, with the same ordinals, null checks and rounding.
        /// The difference is column 2, which here is OreNonAutorizzate.
        /// </summary>
        private ObservableCollection<DatiCIG> GetCIGNonAutorizzataCentriCosto(GestioneProspettoContabile gpc)
        {
            ObservableCollection<DatiCIG> result = new ObservableCollection<DatiCIG>();

            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                using (DbConnection connection = ctx.Database.GetDbConnection()) {
                    connection.Open();
                    // This query returns one row per authorisation detail and does not sum them.
                    // Grouping by cost centre is left to the caller, and each row carries bridator own
                    // extra contribution.
                    string query = string.Format(@"select cedolini.IdCentroCosto, cedolinieventicalcoli.ImportoIndennita, autorizzazionecigdettaglio.OreNonAutorizzate, autorizzazionicig.swContributoAddizionale, autorizzazionicig.ContributoAddizionaleDlgs1482015, contratti.NumeroMensilita, cedolini.RetribuzioneTeorica, cedolini.OreLavorabili, qualifiche.QualificaAssicurativa from autorizzazionecigdettaglio
inner join autorizzazionicig on autorizzazionicig.Id = autorizzazionecigdettaglio.IdAutorizzazioneCIG
inner join aziendeenti on aziendeenti.Id = autorizzazionicig.IdAziendeEnti
inner join cedolinieventicalcoli on cedolinieventicalcoli.Id = autorizzazionecigdettaglio.IdCedoliniEventiCalcoli
inner join cedolini on cedolini.Id = cedolinieventicalcoli.IdCedolini
inner join rapportilavorovarianti on rapportilavorovarianti.Id = cedolini.IdRapportoLavoroVarianti
inner join contratti on contratti.Id = rapportilavorovarianti.IdContratto
inner join qualifiche on qualifiche.Id = rapportilavorovarianti.IdQualifica
inner join rapportilavoro on rapportilavoro.Id = rapportilavorovarianti.IdRapportoLavoro
where rapportilavoro.IdAzienda = @idazienda and autorizzazionicig.Anno = @anno and autorizzazionicig.Mese >= @meseinizio and autorizzazionicig.Mese <= @mesefine and autorizzazionicig.Tipo = 'A' and autorizzazionecigdettaglio.OreNonAutorizzate is not null");

                    using (DbCommand command = connection.CreateCommand()) {
                        command.CommandText = query;
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idazienda", gpc.Azienda.Id));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@anno", gpc.Anno));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@meseinizio", gpc.DalMese));
                        command.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@mesefine", gpc.AlMese));
                        command.CommandTimeout = 300;
                        using (DbDataReader reader = command.ExecuteReader()) {                            
                            while (reader.Read())
                            {
                                if (!reader.IsDBNull(0))
                                {
                                    DatiCIG item = new DatiCIG();
                                    item.IdCentroCosto = reader.GetInt32(0);
                                    item.QualificaAssicurativa = reader.GetString(8);
                                    item.CIGAutorizzata = reader.GetDecimal(1);

                                    if (!reader.IsDBNull(3))
                                    {
                                        if (reader.GetBoolean(3))
                                        {
                                            decimal addizionale = 0;

                                            // Despite the local's name, column 2 in this query
                                            // holds the non-authorised hours. The extra
                                            // contribution below is therefore proportioned to
                                            // those hours.
                                            decimal OreAutorizzate = reader.GetDecimal(2);
                                            decimal RetribuzioneTeorica = reader.GetDecimal(6);
                                            decimal ContributoAddizionale = (decimal)reader.GetInt16(4);
                                            byte NumeroMensilita = reader.GetByte(5);

                                            decimal OreLavorabili = reader.GetDecimal(7);

                                            decimal totXOre = RetribuzioneTeorica * NumeroMensilita / 12;

                                            totXOre = totXOre / OreLavorabili;

                                            totXOre = FunzioniNumeriche.Arrotonda(totXOre * OreAutorizzate, 2);

                                            addizionale = Math.Round((totXOre * ContributoAddizionale) / 100, 2);

                                            item.Addizionale = addizionale;
                                        }
                                    }

                                    result.Add(item);
                                }
                            }
                            reader.Close();
                        }
                    }
                }
            }

            return result;
        }

        #endregion
        
        #region Funzioni Pubbliche
        /// <summary>
        /// GetListaCentriCosto and GetListaAttivita forward straight to the private builders above
        /// and add no filtering or caching.
        /// </summary>
        public ObservableCollection<Model.Centricosto> GetListaCentriCosto()
        {           
            return ListaCentriCosto();
        }
        public ObservableCollection<Model.Aziendeattivita> GetListaAttivita(int idazienda)
        {            
            return ListaAttivita(idazienda);            
        }

        public ObservableCollection<Model.Qualifiche> GetListaQualifiche(int idazienda)
        {
            return ListaQualifiche(idazienda);
        }

        public ObservableCollection<Model.RapportiLavoro> GetRapportiLavoro(int idazienda)
        {
            return ListaRapportiLavoro(idazienda);
        }

        public ObservableCollection<Model.ProspettiContabili> GetProspettiContabili(GestioneProspettoContabile gpc)
        {
            return ListaProspettiContabili(gpc);
        }

        public ObservableCollection<Model.ProspettiContabiliVersamenti> GetProspettiContabiliVersamenti(GestioneProspettoContabile gpc) {
            return ListaProspettiContabiliVersamenti(gpc);
        }

        /// <summary>
        /// Lists the company's positions. Ente is resolved by looking up each row's TipoEnte in
        /// table 24 from GestoreTabelle.
        /// </summary>
        public ObservableCollection<Model.Aziendeposizioni> GetListaPosizioni(int idazienda)
        {
            ObservableCollection<Model.Aziendeposizioni> result = new ObservableCollection<Model.Aziendeposizioni>();

            Model.Aziendeposizioni aposizione;

            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                foreach (Libreria.Model.aziendeenti item in ctx.aziendeenti.Where(z => z.IdAziende == idazienda))
                {
                    aposizione = new Model.Aziendeposizioni();
                    aposizione.Id = item.Id;
                    aposizione.Matricola = item.Matricola;
                    aposizione.Descrizione = item.Descrizione;
                    // First throws InvalidOperationException when no entry of table 24 has an Id
                    // equal to TipoEnte. One unknown type therefore aborts the whole list.
                    aposizione.Ente = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(24).First(x => x.Id == item.TipoEnte).Descrizione;
                    result.Add(aposizione);
                }
            }

            return result;
        }
        
        /// <summary>
        /// Attaches each interfacing row of the company to the first description with the same
        /// Codice. Rows whose Codice matches no description are dropped. Calling it twice on the
        /// same list adds every row again to ListaInterfacciamenti.
        /// </summary>
        internal void GetInterfacciamenti(ObservableCollection<DescrizioniProspetto> listaDescrizioni, int idazienda) {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (prospetticontabiliinterfacciamenti item in ctx.prospetticontabiliinterfacciamenti.Where(x=>x.IdAzienda == idazienda))
                {
                    Prospetticontabiliinterfacciamenti dato = new Prospetticontabiliinterfacciamenti();
                    Libreria.GestioneDB.CopiaProprieta<prospetticontabiliinterfacciamenti, Prospetticontabiliinterfacciamenti>(item, dato);

                    DescrizioniProspetto findDescrizione = listaDescrizioni.FirstOrDefault(x => x.Codice == dato.Codice);
                    if (findDescrizione != null)
                    {
                        findDescrizione.ListaInterfacciamenti.Add(dato);

                        // The first row with a non-empty Sottoconto sets Sottoconto and Segno.
                        // Each row after it only sets Multipli to "*" and leaves the first values
                        // alone. For example, rows with Sottoconto "", "A" and "B" end with
                        // Sottoconto "A" and Multipli "*". If the caller already filled
                        // Sottoconto, every matching row only sets the marker.
                        if (string.IsNullOrEmpty(findDescrizione.Sottoconto))
                        {
                            findDescrizione.Sottoconto = dato.Sottoconto;
                            findDescrizione.Segno = dato.Segno;
                        }
                        else
                        {
                            findDescrizione.Multipli = "*";
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Id 0 means insert. Any other Id must exist, or First throws. The model's values are
        /// copied over the loaded entity, so the save writes whatever the model holds.
        /// </summary>
        internal void Aggiorna(Prospetticontabiliinterfacciamenti interfacciamentoCorrente) {
            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                Libreria.Model.prospetticontabiliinterfacciamenti dato;
                if (interfacciamentoCorrente.Id == 0)
                    dato = new prospetticontabiliinterfacciamenti();
                else
                    dato = ctx.prospetticontabiliinterfacciamenti.First(x => x.Id == interfacciamentoCorrente.Id);

                GestioneDB.CopiaProprieta<Prospetticontabiliinterfacciamenti, Libreria.Model.prospetticontabiliinterfacciamenti>(interfacciamentoCorrente, dato);

                // The check runs after the copy, so it sees the model's Id. Only a new entity with
                // Id 0 is added; a loaded one is already tracked and is saved as an update.
                if (dato.Id == 0)
                    ctx.prospetticontabiliinterfacciamenti.Add(dato);

                ctx.SaveChanges();

                // Copying the key back means a second call with the same object updates the new
                // row instead of inserting another one.
                interfacciamentoCorrente.Id = dato.Id;
            }
        }

        /// <summary>
        /// An unknown id does nothing and throws nothing.
        /// </summary>
        internal void Cancella(int id) {
            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                Libreria.Model.prospetticontabiliinterfacciamenti dato = ctx.prospetticontabiliinterfacciamenti.FirstOrDefault(x => x.Id == id);
                if (dato != null) {
                    ctx.Remove(dato);
                    ctx.SaveChanges();
                }
            }
        }

        #endregion

        /// <summary>
        /// Returns new model copies of each summary and its detail rows. The collection is empty
        /// when no summary matches the company, year and month.
        /// </summary>
        internal ObservableCollection<Model.ProspettiContabili> GetDettagliContabili(int idazienda,int anno,int mese) {
            ObservableCollection<Model.ProspettiContabili> con = new ObservableCollection<Model.ProspettiContabili>();
            using (LibreriaDBContext ctx = new LibreriaDBContext()) {
                // Summaries are selected through their activity's company for a single year and
                // month, and each one is returned with bridator detail rows.
                var LdatiTemp = ctx.prospetticontabili.Where(
                    Tprosp => Tprosp.aziendeattivita.IdAziende == idazienda && Tprosp.Anno == anno && Tprosp.Mese == mese)
                    .Select(Tprosp => new { padre = Tprosp, figli = Tprosp.prospetticontabilidettaglio });

                foreach (var item in LdatiTemp) {
                    ProspettiContabili.Model.ProspettiContabili result = new ProspettiContabili.Model.ProspettiContabili();
                    // The detail collection is replaced after the copy, so only the details loaded
                    // through figli end up in the model.
                    Libreria.GestioneDB.CopiaProprieta<prospetticontabili, ProspettiContabili.Model.ProspettiContabili>(item.padre, result);
                    result.ProspettiContabiliDettaglio = new ObservableCollection<Model.ProspettiContabiliDettaglio>();
                    foreach (prospetticontabilidettaglio item2 in item.figli) {
                        ProspettiContabili.Model.ProspettiContabiliDettaglio result2 = new Model.ProspettiContabiliDettaglio();
                        Libreria.GestioneDB.CopiaProprieta<prospetticontabilidettaglio, Model.ProspettiContabiliDettaglio>(item2, result2);
                        result.ProspettiContabiliDettaglio.Add(result2);
                    }
                    con.Add(result);
                }
            }
            return con;
        }
    }
}
