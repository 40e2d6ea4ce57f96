/*
 * Loads, deletes, saves and checks the data of a company's monthly payroll run. Each method works
 * on its own LibreriaDBContext and converts between entities and the observable model types,
 * mostly through GestioneDB.CopiaProprieta. Cancella clears a month's generated rows with raw SQL,
 * deleting children before the tables they join to. SalvaDati then inserts the regenerated rows,
 * saving each parent first so its new Id can go to its children. The Controllo methods answer
 * yes-or-no checks on tax entries and delegations. The incentive calculators split a payslip's
 * month by incentive year, store per-month rows in rapportilavoroincentivi and add the amounts to
 * ref totals.
 */
using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Aziende = CalcoliMensili.Model.Aziende;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Data;
using System;
using Main;
using LibreriaPaghe;
using System.Windows;
using Anagrafica = GestioneAnagrafica.Model.Anagrafica;
using LibreriaAnagrafica = Libreria.Model.anagrafica;
using LibreriaAutorizzazioneCig = Libreria.Model.autorizzazionicig;
using LibreriaDettagliAutorizzazioneCig = Libreria.Model.autorizzazionecigdettaglio;
using ObservableAutorizzazioneCig = CalcoliMensili.Model.Autorizzazionicig;
using ObservableDettagliAutorizzazioneCig = CalcoliMensili.Model.Autorizzazionecigdettaglio;
using LibreriaCedolinieventiCalcoli = Libreria.Model.cedolinieventicalcoli;
using LibreriaCedolinieventi = Libreria.Model.cedolinieventi;
using LibreriaCedolini = Libreria.Model.cedolini;
using LibreriaCedolinipiede = Libreria.Model.cedolinipiede;
using ObservableCedolini = CalcoliMensili.Model.Cedolini;
using ObservableCedolinipiede = CalcoliMensili.Model.Cedolinipiede;
using ObservableCedolinitipi = CalcoliMensili.Model.Cedolinitipi;
using LibreriaCedolinitipi = Libreria.Model.cedolinitipi;
using LibreriaContratti = Libreria.Model.contratti;
using ObservableContratti = CalcoliMensili.Model.Contratti;
using LibreriaDataContext = Libreria.DataContext.LibreriaDBContext;
using LibreriaQualifiche = Libreria.Model.qualifiche;
using ObservableQualifiche = CalcoliMensili.Model.Qualifiche;
using ObservableRapportilavoro = CalcoliMensili.Model.Rapportilavoro;
using LibreriaRapportilavoro = Libreria.Model.rapportilavoro;
using ObservableRapportilavorovarianti = CalcoliMensili.Model.Rapportilavorovarianti;
using LibreriaRapportilavorovarianti = Libreria.Model.rapportilavorovarianti;
using static Libreria.FunzioniNumeriche;
using static Libreria.GestioneDB;
using Controlli;
using Tributi = CalcoliMensili.Model.Tributi;
using LibreriaPaghe.Model;
using CalcoliMensili.DataAccess;
using DomainData = CalcoliMensili.Model;

namespace CalcoliMensili.DataAccess
{
    /// <summary>
    /// Classe provider per accedere al database nello spazio dei nomi comune
    /// </summary>
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// The constructor replaces the instance created here with the first dgpaghe row converted
        /// to the model type. The field becomes null when that table has no rows, so readers of
        /// DGpaghe cannot assume it is set.
        /// </summary>
        public Dgpaghe DGpaghe = new();
        public CalcoliMensiliProvider()
        {
            DGpaghe = GestioneDB.CaricaDati<Dgpaghe, dgpaghe>(new()).FirstOrDefault();
        }
        /// <summary>
        /// Each loader returns a collection built by GestioneDB, with the model type as the first
        /// type argument and the entity type as the second. The first two go through
        /// CaricaDatiFiles; the others go through CaricaDati with a newly created argument.
        /// </summary>
        internal ObservableCollection<Codicidm> GetCodicidm()
        {
            return GestioneDB.CaricaDatiFiles<Codicidm, codicidm>();
        }
        internal ObservableCollection<Incentiviinps> GetIncentiviInps()
        {
            return GestioneDB.CaricaDatiFiles<Incentiviinps, incentiviinps>();
        }
        internal ObservableCollection<Vocipaga> GetVocipaga()
        {
            return GestioneDB.CaricaDati<Vocipaga, vocipaga>(new());
        }
        internal ObservableCollection<Ritenuteenti> GetRitenuteEnti()
        {
            return GestioneDB.CaricaDati<Ritenuteenti, ritenuteenti>(new());
        }
        /// <summary>
        /// Returns one model activity per aziendeattivita row of the given company, each with its
        /// seat data, its linked entities (with their integrations and cassa edile contributions)
        /// and its bilateral body. Only the Id of azienda is read, and an id with no activities
        /// gives an empty collection.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(GestioneAnagrafica.Model.Aziende azienda)
        {
            ObservableCollection<Aziendeattivita> Listaa = new();
            // The town list is read once here and reused to resolve the province of every
            // activity's seat, instead of being fetched again inside the loop.
            var Comuni = RicercaComuneProvider.ListaComuni;
            Listaa.Clear();
            using (LibreriaDBContext db = new())
            {
                // The anonymous projection pulls, in the query the loop below enumerates, the
                // activity row, only the seat fields used later, each linked entity with its
                // integrations and cassa edile contributions, and the bilateral body.
                var Listaattivita = from aziendeattivita in db.aziendeattivita
                                    where aziendeattivita.IdAziende == azienda.Id
                                    select new
                                    {
                                        aziendeattivita,
                                        aziendesedi = new
                                        {
                                            aziendeattivita.aziendesedi.GiornoPatrono,
                                            aziendeattivita.aziendesedi.UnitaOperativa,
                                            aziendeattivita.aziendesedi.UnitaProduttiva,
                                            aziendeattivita.aziendesedi.anagrafica
                                        },
                                        aziendeattivitaenti = aziendeattivita.aziendeattivitaenti.Select(aziendeattivitaenti => new
                                        {
                                            aziendeenti = new
                                            {
                                                aziendeattivitaenti.aziendeenti,
                                                aziendeentiintegrazioni = aziendeattivitaenti.aziendeenti.aziendeentiintegrazioni,
                                                casseedili = new
                                                {
                                                    casseedilicontributi = aziendeattivitaenti.aziendeenti.casseedili.casseedilicontributi
                                                }
                                            }
                                        }).ToList(),
                                        aziendeattivita.entibilaterali
                                    };
                foreach (var item in Listaattivita)
                {
                    Aziendeattivita attivita = new();
                    // Scalar fields are copied first. The seat fields set below overwrite the
                    // copy, and any of them left unset keep whatever the copy gave them.
                    GestioneDB.CopiaProprieta(item.aziendeattivita, attivita);
                    if (item.aziendesedi != null && item.aziendesedi.GiornoPatrono != null)
                        attivita.GiornoPatrono = item.aziendesedi.GiornoPatrono;
                    // Town, CAP and the two unit flags are taken from the seat only when the seat
                    // has a registry row with a legal town; otherwise all four keep the copied
                    // values, and the province also stays as copied.
                    if (item.aziendesedi != null && item.aziendesedi.anagrafica != null && item.aziendesedi.anagrafica.ComuneLegale != null)
                    {
                        attivita.ComuneSede = item.aziendesedi.anagrafica.ComuneLegale;
                        // The province is found by matching the town's cadastral code against the
                        // cached town list; when no town has that code, ProvinciaSede keeps bridator
                        // default value.
                        var comunecompleto = Comuni.FirstOrDefault(s => s.CodiceCatastale == item.aziendesedi.anagrafica.ComuneLegale);
                        if (comunecompleto != null)
                            attivita.ProvinciaSede = (int)comunecompleto.IdProvincia;
                        attivita.CapSede = item.aziendesedi.anagrafica.CapLegale;
                        attivita.UnitaOperativa = item.aziendesedi.UnitaOperativa;
                        attivita.UnitaProduttiva = item.aziendesedi.UnitaProduttiva;
                    }
                    // ListaEnti is replaced with a new list for every activity, so an activity
                    // with no linked entities ends with an empty list rather than null.
                    attivita.ListaEnti = new();
                    foreach (var enti in item.aziendeattivitaenti)
                    {
                        Aziendeenti ente = new();
                        GestioneDB.CopiaProprieta(enti.aziendeenti.aziendeenti, ente);
                        if (enti.aziendeenti.casseedili != null)
                        {
                            ente.CassaEdile = new();
                            GestioneDB.CopiaProprieta(enti.aziendeenti.casseedili, ente.CassaEdile);
                            ente.CassaEdile.Contributi = new();
                            foreach (var item3 in enti.aziendeenti.casseedili.casseedilicontributi)
                            {
                                Casseedilicontributi contributi = new();
                                GestioneDB.CopiaProprieta(item3, contributi);
                                ente.CassaEdile.Contributi.Add(contributi);
                            }
                        }
                        // Integrazioni is created only when the entity has at least one
                        // integration row, so for an entity without integrations it keeps the
                        // value the copy left.
                        if (enti.aziendeenti.aziendeentiintegrazioni.Count > 0)
                        {
                            ente.Integrazioni = new();
                            foreach (var item1 in enti.aziendeenti.aziendeentiintegrazioni)
                            {
                                Aziendeentiintegrazioni integrazioni = new();
                                GestioneDB.CopiaProprieta(item1, integrazioni);
                                ente.Integrazioni.Add(integrazioni);
                            }
                        }
                        attivita.ListaEnti.Add(ente);
                    }
                    // EnteBilaterale is set only when the activity is linked to a bilateral body;
                    // otherwise it keeps the value the copy left.
                    if (item.entibilaterali != null)
                    {
                        attivita.EnteBilaterale = new();
                        GestioneDB.CopiaProprieta(item.entibilaterali, attivita.EnteBilaterale);
                    }
                    Listaa.Add(attivita);
                }
            }
            return Listaa;
        }

        /// <summary>
        /// Removes the rows that the monthly run generates for one company, year and month. Raw SQL
        /// on the context's connection does the bulk deletes, while the AF and CI tax-entry usages
        /// are removed through tracked entities and written by the Salvadati call at the end. No
        /// transaction is opened here, so statements that have already run stay applied if a later
        /// one throws.
        /// </summary>
        internal void Cancella(int idazienda, int mese, int anno)
        {
            using (LibreriaDBContext dbContext = new())
            {
                // Ids of the company's entities. The UNIEMENS tables are filtered by entity rather
                // than by company, so each of these ids gets its own round of deletes below.
                List<int> listaAziendeEnti = new();
                // string.Format has no placeholders here and returns the text unchanged; the
                // company id reaches the query only as a typed parameter.
                string sQL = string.Format("select id from aziendeenti where idaziende=@idazienda");
                // cmd is the context's DbConnection, not a command. The using block closes it when
                // the method leaves, and the single command object created next runs every
                // statement of the method.
                using (var cmd = dbContext.Database.GetDbConnection())
                {
                    cmd.Open();
                    using (var command = cmd.CreateCommand())
                    {
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", SqlDbType.Int) { Value = idazienda });
                        // The timeout is set once on the shared command, so it also applies to
                        // every delete that follows, not just to this read.
                        command.CommandTimeout = 300;
                        var reader = command.ExecuteReader();
                        while (reader.Read())
                        {
                            listaAziendeEnti.Add((int)reader["Id"]);
                        }
                        // The reader is closed before any further statement runs, because the same
                        // connection and command carry all the deletes that follow.
                        reader.Close();
                        // The list of ids is complete at this point, and clearing the parameters
                        // lets each entity iteration start from an empty set and add its own
                        // three.
                        command.Parameters.Clear();
                        // For each entity id, rows are deleted leaf first. Every child statement
                        // finds its rows by joining back to uniemensazienda, uniemensdipendenti or
                        // uniemenspaposizione, so if a parent were deleted first the join would
                        // match nothing and its children would be left behind.
                        foreach (int idaziendeenti in listaAziendeEnti)
                        {
                            // Reopens the connection when an earlier step has left it closed; the
                            // same state check is repeated before later groups of statements.
                            if (cmd.State == ConnectionState.Closed)
                                cmd.Open();
                            // This WHERE is appended to every delete in the loop. Bridator columns
                            // belong to the parent table that each statement names or joins:
                            // uniemensazienda, uniemensdipendenti or uniemenspaposizione.
                            string sQLWhere = "WHERE idaziendeenti = @idaziendeenti and anno = @anno and mese = @mese";
                            // Company-level declaration group: tags, company CIG rows and union
                            // counts are removed before the uniemensazienda rows they join to.
                            sQL = string.Format($"DELETE uniemenstag FROM uniemenstag inner join uniemensazienda on uniemenstag.iduniemensazienda = uniemensazienda.id ");
                            command.CommandText = sQL + sQLWhere;
                            // The three parameters are added once per entity and shared by every
                            // statement of this iteration. The Clear at the end of the iteration
                            // lets the next entity add them again without duplicate names.
                            command.Parameters.Add(new SqlParameter("@idaziendeenti", idaziendeenti));
                            command.Parameters.Add(new SqlParameter("@anno", anno));
                            command.Parameters.Add(new SqlParameter("@mese", mese));
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemenscigazienda FROM uniemenscigazienda inner join uniemensazienda on uniemenscigazienda.iduniemensazienda = uniemensazienda.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemenssindacati FROM uniemenssindacati inner join uniemensazienda on uniemenssindacati.iduniemensazienda = uniemensazienda.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE FROM uniemensazienda ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // Employee-level group, first part: tags, CIG rows, authorisations and
                            // extra info that hang directly off uniemensdipendenti.
                            sQL = string.Format($"DELETE uniemenstag FROM uniemenstag inner join uniemensdipendenti  on uniemenstag.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemenscig FROM uniemenscig inner join uniemensdipendenti  on uniemenscig.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensautorizcig FROM uniemensautorizcig inner join uniemensdipendenti  on uniemensautorizcig.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensinfoagg FROM uniemensinfoagg inner join uniemensdipendenti  on uniemensinfoagg.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // Days and weeks can hang off a previous-month record as well as
                            // directly off the employee. The day details, days and weeks reached
                            // through uniemensmeseprec go first, then the previous-month rows
                            // themselves.
                            sQL = string.Format($" DELETE uniemensgiornodettaglio FROM uniemensgiornodettaglio inner join uniemensgiorno on uniemensgiornodettaglio.iduniemensgiorno = uniemensgiorno.id inner join uniemensmeseprec on uniemensgiorno.IdUniemensmeseprec = uniemensmeseprec.Id inner join uniemensdipendenti on uniemensmeseprec.IdUniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensgiorno FROM uniemensgiorno inner join uniemensmeseprec on uniemensgiorno.IdUniemensmeseprec = uniemensmeseprec.Id inner join uniemensdipendenti on uniemensmeseprec.IdUniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemenssettimane FROM uniemenssettimane inner join uniemensmeseprec on uniemenssettimane.IdUniemensmeseprec = uniemensmeseprec.Id inner join uniemensdipendenti on uniemensmeseprec.IdUniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensmeseprec FROM uniemensmeseprec inner join uniemensdipendenti on uniemensmeseprec.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // Second path: weeks, variations, day details, days, credit
                            // differences and CIG events linked straight to the employee row. Day
                            // details are again removed before their days.
                            sQL = string.Format($"DELETE uniemenssettimane FROM uniemenssettimane inner join uniemensdipendenti on uniemenssettimane.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensvariazioni FROM uniemensvariazioni inner join uniemensdipendenti on uniemensvariazioni.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($" DELETE uniemensgiornodettaglio FROM uniemensgiornodettaglio inner join uniemensgiorno on uniemensgiornodettaglio.iduniemensgiorno = uniemensgiorno.id inner join uniemensdipendenti on uniemensgiorno.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensgiorno FROM uniemensgiorno inner join uniemensdipendenti on uniemensgiorno.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensdifferenzeaccredito FROM uniemensdifferenzeaccredito inner join uniemensdipendenti on uniemensdifferenzeaccredito.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemenseventicig FROM uniemenseventicig inner join uniemensdipendenti on uniemenseventicig.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // The employee rows go last in this group, after every table that
                            // joins to them has been cleared.
                            sQL = string.Format($"DELETE FROM uniemensdipendenti ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // Public-administration group, deepest level first: retribution
                            // events, retributions, employees, and finally the position rows,
                            // which carry the columns the shared WHERE filters on.
                            sQL = $"delete uniemenspadipendentiretribuzioneeventi from uniemenspadipendentiretribuzioneeventi "
                                        + $"inner join uniemenspadipendentiretribuzione on uniemenspadipendentiretribuzioneeventi.iduniemenspadipendentiretribuzione = uniemenspadipendentiretribuzione.id "
                                        + $"inner join uniemenspadipendenti on uniemenspadipendentiretribuzione.iduniemenspadipendenti = uniemenspadipendenti.id "
                                        + $"inner join uniemenspaposizione on uniemenspadipendenti.iduniemenspaposizione = uniemenspaposizione.id ";
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = $"delete uniemenspadipendentiretribuzione  from uniemenspadipendentiretribuzione "
                                        + $"inner join uniemenspadipendenti on uniemenspadipendentiretribuzione.iduniemenspadipendenti= uniemenspadipendenti.id "
                                        + $"inner join uniemenspaposizione on uniemenspadipendenti.iduniemenspaposizione= uniemenspaposizione.id ";
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = $"delete uniemenspadipendenti  from uniemenspadipendenti "
                                        + $"inner join uniemenspaposizione on uniemenspadipendenti.iduniemenspaposizione= uniemenspaposizione.id ";
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = $"DELETE FROM uniemenspaposizione ";
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            command.Parameters.Clear();
                        }
                        // Collaborator rows are keyed by company, not by entity, so they are
                        // deleted once after the loop with the company id.
                        sQL = string.Format($"DELETE FROM uniemenscollaboratori WHERE idazienda = @idazienda and anno = @anno and mese = @mese");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();
                        // Usages are removed before their delegations because this statement
                        // reaches them only through the join on deleghe. Delegations with swBlocco
                        // equal to 1 keep both their usages and themselves.
                        sQL = string.Format($"DELETE tributiutilizzo FROM tributiutilizzo inner join deleghe on tributiutilizzo.iddelega = deleghe.id where deleghe.idazienda = @idazienda and deleghe.anno = @anno  and deleghe.mese = @mese and(deleghe.swBlocco is null or deleghe.swBlocco <> 1)");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();
                        // The same lock filter as the offsets, so a locked form is never deleted
                        // while bridator offsets stay.
                        sQL = string.Format($"DELETE FROM deleghe where deleghe.idazienda = @idazienda and deleghe.anno = @anno and deleghe.mese = @mese and(deleghe.swBlocco is null or deleghe.swBlocco <> 1)");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();
                        // The month's tax entries are reached through the tracked company entity.
                        // All AF usages are cleared first, then in a second pass all CI usages.
                        // Each removal goes through the context, so nothing is written until the
                        // Salvadati call at the end.
                        var azidacanc = dbContext.aziende.FirstOrDefault(x => x.Id == idazienda);
                        foreach (var d in azidacanc.tributi.Where(x => x.Mese == mese && x.Anno == anno))
                        {
                            // Each pass takes the first AF usage still in the collection. A usage
                            // with IdUtilizzoProvenienza set is first handed to
                            // CancellaUtilizzoPrecedente, which looks up its partner usage.
                            while (d.tributiutilizzo.Where(p => p.Provenienza == "AF").FirstOrDefault() != null)
                            {
                                var tributiutilizzo = d.tributiutilizzo.Where(p => p.Provenienza == "AF").FirstOrDefault();
                                if (tributiutilizzo.IdUtilizzoProvenienza.HasValue)
                                    CancellaUtilizzoPrecedente(tributiutilizzo);
                                dbContext.Remove(tributiutilizzo);
                            }
                        }
                        // The CI pass starts only after every entry's AF usages have been handled,
                        // and follows the same steps.
                        foreach (var d in azidacanc.tributi.Where(x => x.Mese == mese && x.Anno == anno))
                        {
                            while (d.tributiutilizzo.Where(p => p.Provenienza == "CI").FirstOrDefault() != null)
                            {
                                var tributiutilizzo = d.tributiutilizzo.Where(p => p.Provenienza == "CI").FirstOrDefault();
                                if (tributiutilizzo.IdUtilizzoProvenienza.HasValue)
                                    CancellaUtilizzoPrecedente(tributiutilizzo);
                                dbContext.Remove(tributiutilizzo);
                            }
                        }

                        // Raw SQL resumes here on the same connection that the EF steps above use,
                        // so its state is checked again.
                        if (cmd.State == ConnectionState.Closed)
                            cmd.Open();
                        // Only entries of Provenienza P for the month are deleted: types other
                        // than IN, plus IN entries whose periododa starts with 70. The NOT EXISTS
                        // test keeps any entry that a tributiutilizzo row still references through
                        // idtributi.
                        sQL = string.Format($"delete FROM tributi WHERE not EXISTS(SELECT t.id FROM tributiutilizzo as t join tributiutilizzo on t.idtributi = tributi.id) and idazienda= @idazienda and anno = @anno and mese = @mese and tributi.Provenienza = 'P' and (tributi.tipo <> 'IN' or (tributi.tipo = 'IN' and tributi.periododa like '70%'))");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        // Accounting summaries are keyed by activity. The company's activities are
                        // listed, and their details and headers are deleted one activity at a
                        // time.
                        foreach (var aziendeattivita in dbContext.aziendeattivita.Where(aziendeattivita => aziendeattivita.IdAziende == azidacanc.Id).ToList())
                        {
                            if (cmd.State == ConnectionState.Closed)
                                cmd.Open();
                            // The activity, year and month filters sit in the ON clause of the
                            // inner join. For an inner join this selects the same rows as a WHERE
                            // would.
                            sQL = "DELETE prospetticontabilidettaglio FROM prospetticontabilidettaglio ";
                            sQL += " inner join prospetticontabili on prospetticontabilidettaglio.idprospetticontabili = prospetticontabili.id ";
                            sQL += " and prospetticontabili.idaziendeattivita = @idaziendeattivita and prospetticontabili.anno = @anno and prospetticontabili.mese = @mese";
                            command.CommandText = sQL;
                            command.Parameters.Add(new SqlParameter("@idaziendeattivita", aziendeattivita.Id));
                            command.Parameters.Add(new SqlParameter("@anno", anno));
                            command.Parameters.Add(new SqlParameter("@mese", mese));
                            command.ExecuteNonQuery();
                            command.Parameters.Clear();

                            sQL = "DELETE FROM prospetticontabili where prospetticontabili.idaziendeattivita = @idaziendeattivita and prospetticontabili.anno = @anno and prospetticontabili.mese = @mese";
                            command.CommandText = sQL;
                            command.Parameters.Add(new SqlParameter("@idaziendeattivita", aziendeattivita.Id));
                            command.Parameters.Add(new SqlParameter("@anno", anno));
                            command.Parameters.Add(new SqlParameter("@mese", mese));
                            command.ExecuteNonQuery();
                            command.Parameters.Clear();

                        }

                        if (cmd.State == ConnectionState.Closed)
                            cmd.Open();
                        // The ENPALS declaration follows the same pattern. Details are removed
                        // through the join on their header, then the headers for the company, year
                        // and month.
                        sQL = "DELETE uniemensenpalsdettaglio FROM uniemensenpalsdettaglio ";
                        sQL += " inner join uniemensenpals on uniemensenpalsdettaglio.idtestata = uniemensenpals.id ";
                        sQL += " and uniemensenpals.idazienda= @idazienda and uniemensenpals.anno = @anno and uniemensenpals.mese = @mese";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        sQL = "DELETE FROM uniemensenpals where uniemensenpals.idazienda= @idazienda and uniemensenpals.anno = @anno and uniemensenpals.mese = @mese";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();


                        // Incentive rows store year and month as one number, year times 100 plus
                        // month; anno 12 and mese 3 give 1203. Removing these rows matters because
                        // the incentive calculators add contributions onto an existing month row,
                        // so a recalculation of the month starts from empty.
                        var annomese = anno * 100 + mese;
                        sQL = "DELETE rapportilavoroincentivi FROM rapportilavoroincentivi ";
                        sQL += " inner join rapportilavoro on rapportilavoroincentivi.idrapportolavoro = rapportilavoro.id ";
                        sQL += " where rapportilavoro.idazienda= @idazienda and rapportilavoroincentivi.annomese = @annomese ";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@annomese", annomese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        // Client-payslip taxes are removed before the client payslips they join
                        // to, both filtered by company, year and month.
                        sQL = string.Format($"DELETE tributicommittenti FROM tributicommittenti inner join cedolinicommittenti on cedolinicommittenti.Id = tributicommittenti.idcedolinicommittenti where cedolinicommittenti.idaziende = @idazienda and cedolinicommittenti.anno = @anno and cedolinicommittenti.mese = @mese");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();
                        sQL = string.Format($"DELETE FROM cedolinicommittenti where cedolinicommittenti.idaziende = @idazienda and cedolinicommittenti.anno = @anno and cedolinicommittenti.mese = @mese");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();


                        // Writes the EF removals made above. The raw SQL deletes have already run,
                        // so a failed save here leaves them in place.
                        GestioneDB.Salvadati(dbContext);
                    }
                }
            }
        }

		
		/// <summary>
		/// Returns true when at least one entity of the company has swTfrTesoreria set to true. A
		/// null flag counts as false, and the loop stops at the first match.
		/// </summary>
		internal bool ControlloAziendeTesoreria(int idazienda)
		{

			bool swtesoreria = false;
			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{			
				foreach (aziendeenti itemazienda in datacontext.aziendeenti.Where(z => z.IdAziende == idazienda))
				{
					if (itemazienda.swTfrTesoreria.HasValue && itemazienda.swTfrTesoreria.Value == true)
					{
						swtesoreria = true;
						break;
					}
				}
			}
			return swtesoreria;

		}
		/// <summary>
		/// Returns true unless one of the month's entries is used in a delegation of a later
		/// period. A month with no entries, or whose usages have no delegation, stays deletable.
		/// </summary>
		public bool ControlloTributiCancella(int idazienda, int mese, int anno)
		{
			bool swcancellabile = true;

			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{

				// Usages are loaded together with their delegation, so the period check needs no
				// further query. The break after the inner loop stops the outer loop at the first
				// blocking usage.
				foreach (tributi itemtributo in datacontext.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe").Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno))
				{
					foreach (tributiutilizzo itemutilizzo in itemtributo.tributiutilizzo)
					{
						if (itemutilizzo.deleghe != null)
						{
							// A usage blocks deletion only when bridator delega falls in a later period
							// than the entry's month. For example, an entry for 12/2023 used in a
							// delega for 1/2024 makes the month non-deletable. Usages with no
							// delega are ignored.
							if (itemutilizzo.deleghe.Anno > anno || (itemutilizzo.deleghe.Anno == anno && itemutilizzo.deleghe.Mese > mese))
							{
								swcancellabile = false;
								break;
							}

						}
					}
					if (!swcancellabile) break;
				}
			}
			return swcancellabile;
		}


		/// <summary>
		/// Returns false when any usage of the month's P entries, other than type IN, sits in a
		/// delegation whose swBlocco is true. Otherwise it returns true, including when the month
		/// has no such usages.
		/// </summary>
		public bool ControlloTributiBlocco(int idazienda, int mese, int anno)
		{
			bool swinvio = true;
			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{
				if (datacontext.tributiutilizzo.Include("tributi").Include("deleghe").Where(z => z.tributi.IdAzienda == idazienda && z.tributi.Mese == mese && z.tributi.Anno == anno && z.tributi.Provenienza == "P" && z.tributi.Tipo != "IN" && z.deleghe.swBlocco == true).FirstOrDefault() != null) swinvio = false;
			}
			return swinvio;


		}
		/// <summary>
		/// Returns true unless the month has a delegation with a positive Saldo and also a credit
		/// entry of the month that is not fully used. Without such a delegation, the credits are
		/// not examined at all.
		/// </summary>
		public bool ControlloCreditiResidui(int idazienda, int mese, int anno)
		{
			bool swprosegui = true;

			using (LibreriaDBContext datacontext = new LibreriaDBContext())
			{

				if (datacontext.deleghe.Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno && z.Saldo > 0).Count() != 0)
				{
					foreach (tributi itemtributo in datacontext.tributi.Include("tributiutilizzo").Where(z => z.IdAzienda == idazienda && z.Mese == mese && z.Anno == anno && z.TipoImporto.StartsWith("C")))
					{
						// Each credit entry (TipoImporto starting with "C") must be fully covered
						// by bridator usages. For example, Importo 500 with usages 200 and 250 (sum
						// 450) stops processing. An empty usage list sums to zero, so a credit
						// that was never used also fails.
						if (null == itemtributo.tributiutilizzo || itemtributo.tributiutilizzo.Sum(s => s.Importo) < itemtributo.Importo) swprosegui = false;
					}
				}
			}
			return swprosegui;


		}


		/// <summary>
		/// Called by Cancella for a usage that has a partner. It clears the usage's
		/// IdUtilizzoProvenienza and looks up the partner as the usage whose IdUtilizzoProvenienza
		/// equals this usage's Id, which is the back-link SalvaDati writes on a mirrored usage.
		/// </summary>
		void CancellaUtilizzoPrecedente(tributiutilizzo itemutilizzo)
		{
			using (LibreriaDBContext dbtest = new LibreriaDBContext())
			{
				itemutilizzo.IdUtilizzoProvenienza = null;
				GestioneDB.Salvadati(dbtest);
				tributiutilizzo utilizzoProvenienza = dbtest.tributiutilizzo.FirstOrDefault(x => x.IdUtilizzoProvenienza == itemutilizzo.Id);
				if (utilizzoProvenienza != null) dbtest.Remove(utilizzoProvenienza);
			}
		}

		public ObservableCollection<Presenzecodici> GetPresenzeCodice()
		{
			return GestioneDB.CaricaDati<Presenzecodici, presenzecodici>(new LibreriaDBContext());
		}

		/// <summary>
		/// Returns one observable authorisation per stored authorisation for the employer, year and
		/// month, each with bridator detail rows and linked payslip data. The result is an empty
		/// collection when none match.
		/// </summary>
		public ObservableCollection<ObservableAutorizzazioneCig> CaricaAutorizzazioniCig(int idaziendeenti, int anno, int mese)
		{
			ObservableCollection<ObservableAutorizzazioneCig> listautorizzazionicig = new ObservableCollection<ObservableAutorizzazioneCig>();
			using (LibreriaDataContext DNROC = new LibreriaDataContext())
			{
                // The inner join on cedolinieventicalcoli keeps only detail rows that have a
                // calculation row. AsNoTracking suits a read-only copy, and AsSplitQuery loads the
                // nested detail collection through separate SQL queries instead of one wide join.
                var listadati = (from autorizzazionicig
                                          in DNROC.autorizzazionicig
                                          where autorizzazionicig.IdAziendeEnti == idaziendeenti
                                                && autorizzazionicig.Anno == anno
                                                && autorizzazionicig.Mese == mese
                                          select new
                                          {
                                              autorizzazionicig,
                                              datidettaglio = (from autorizzazionecigdettaglio
                                          in autorizzazionicig.autorizzazionecigdettaglio
                                          join cedolinieventicalcoli in DNROC.cedolinieventicalcoli on autorizzazionecigdettaglio.IdCedoliniEventiCalcoli equals cedolinieventicalcoli.Id
                                          select new
                                          {
                                              autorizzazionecigdettaglio
                                              ,
                                              cedolinieventicalcoli
                                              ,
                                              cedolinieventi = cedolinieventicalcoli.cedolinieventi,
                                              cedolini = cedolinieventicalcoli.cedolini,
                                              cedolinitipi = cedolinieventicalcoli.cedolini.cedolinitipi,
                                              rapportilavorovarianti = cedolinieventicalcoli.cedolini.rapportilavorovarianti,
                                              qualifiche = cedolinieventicalcoli.cedolini.rapportilavorovarianti.qualifiche,
                                              rapportilavoro = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro,
                                              anagrafica = cedolinieventicalcoli.cedolini.rapportilavorovarianti.rapportilavoro.anagrafica,
                                              contratti = cedolinieventicalcoli.cedolini.rapportilavorovarianti.contratti,
                                              piede= cedolinieventicalcoli.cedolini.cedolinipiede,
                                          })
                                          }).AsNoTracking().AsSplitQuery().ToList();
                // Each authorisation is copied, then given a new detail list that receives one
                // entry per joined detail row, so an authorisation without details ends with an
                // empty list.
                foreach (var x in listadati)
                {
                    ObservableAutorizzazioneCig cig = new ObservableAutorizzazioneCig();
                    CopiaProprieta(x.autorizzazionicig, cig);
                    cig.Autorizzazionecigdettaglio = new ObservableCollection<ObservableDettagliAutorizzazioneCig>();
                    foreach (var d in x.datidettaglio)
                    {
                        ObservableDettagliAutorizzazioneCig det = new ObservableDettagliAutorizzazioneCig();
                        CopiaProprieta(d.autorizzazionecigdettaglio, det);
                        // Both dates must be set on the calculation row; .Value throws when either
                        // is null.
                        det.DataInizio = d.cedolinieventicalcoli.DataInizio.Value;
                        det.DataFine = d.cedolinieventicalcoli.DataFine.Value;
                        // Every nested object is created before the copies, so each CopiaProprieta
                        // call below has a target.
                        det.Cedolino = new Cedolini();
                        det.Cedolino.Variante = new Rapportilavorovarianti();
                        det.Cedolino.Qualifica = new Qualifiche();
                        det.Cedolino.Rapporto= new Rapportilavoro();
                        det.Cedolino.Anagrafica = new Anagrafica();
                        det.Cedolino.Contratto= new Contratti();
                        det.Cedolino.TipoCedolino = new Cedolinitipi();
                        det.Cedolino.Piede = new Cedolinipiede();

                        CopiaProprieta(d.cedolini, det.Cedolino);
                        CopiaProprieta(d.cedolinitipi, det.Cedolino.TipoCedolino);
                        // Only the first footer row is copied. When there is none, Piede stays the
                        // empty object created above.
                        var piede = d.cedolini.cedolinipiede.FirstOrDefault();
                        if(piede!=null) CopiaProprieta(piede, det.Cedolino.Piede);
                        CopiaProprieta(d.rapportilavorovarianti, det.Cedolino.Variante);
                        CopiaProprieta(d.qualifiche, det.Cedolino.Qualifica);
                        CopiaProprieta(d.rapportilavoro, det.Cedolino.Rapporto);
                        CopiaProprieta(d.anagrafica, det.Cedolino.Anagrafica);
                        CopiaProprieta(d.contratti, det.Cedolino.Contratto);
                        // When the variant's weekly hours are null or zero and a contract is
                        // linked, the contract's weekly hours are used instead.
                        if(d.contratti!=null && IsNullOrZero((decimal?)d.rapportilavorovarianti.OreSettimanali)) det.Cedolino.Variante.OreSettimanali = d.contratti.OreSettimanali;
                        
                        // CIG type, exclusion flag, indemnity hours, accruals and taxable amount
                        // come from the event row. DifferenzeAccredito and ImportoIndennita come
                        // from the calculation row, and the competence year and month from the
                        // payslip type.
                        det.Tipocig = d.cedolinieventi.SottoTipo;
                        det.swEscludi10 = d.cedolinieventi.swEscludi10;
                        // MeseCompetenza holds year and month as YYYYMM. Dividing by 100 and
                        // truncating gives the year, and the remainder of 100 gives the month.
                        det.Anno=((short)Math.Truncate(d.cedolinitipi.MeseCompetenza / 100d));
                        det.Mese=((byte)(d.cedolinitipi.MeseCompetenza % 100));
                        det.DifferenzeAccredito = d.cedolinieventicalcoli.DifferenzeAccredito;
                        det.OreIndennita=d.cedolinieventi.OreIndennita;
                        det.ImportoIndennita=d.cedolinieventicalcoli.ImportoIndennita;
                        det.RateiIndennita=d.cedolinieventi.RateiIndennita;
                        det.ImponibileIndennita=d.cedolinieventi.ImponibileIndennita;
                        cig.Autorizzazionecigdettaglio.Add(det);
                        // Amounts are rescaled when the detail's authorised hours, compared as
                        // whole numbers, differ from the indemnity hours. With OreIndennita 40,
                        // Ore 30 and ImportoIndennita 400, the amount becomes 400 / 40 * 30 =
                        // 300.00. DifferenzeAccredito 10 becomes 7, because 7.5 is truncated.
                        if (!IsNullOrZero(det.OreIndennita) && (int)det.Ore != (int)det.OreIndennita.Value)
                        {
                            //OrescaglioDifferenzeAccredito: viene proporzionato
                            if(!IsNullOrZero(det.DifferenzeAccredito))det.DifferenzeAccredito = (short)Math.Truncate((decimal)det.DifferenzeAccredito.Value / det.OreIndennita.Value * det.Ore);

                            det.ImportoIndennita = Math.Round(det.ImportoIndennita.Value / det.OreIndennita.Value * det.Ore, 2);
                            // Accruals are rescaled in the same proportion, but only for Tipocig C
                            // and only when they are set.
                            if (det.Tipocig == "C" && !IsNullOrZero(det.RateiIndennita)) det.RateiIndennita = Math.Round(det.RateiIndennita.Value / det.OreIndennita.Value * det.Ore, 2);
                        }
                    }
                    listautorizzazionicig.Add(cig);
                }
            }
            return listautorizzazionicig;
        }

		/// <summary>
		/// Returns an empty Anagrafica when the company is not found, never null.
		/// </summary>
		internal Anagrafica CaricaAnagraficaAzienda(int idazienda) {
			Anagrafica anag = new Anagrafica();
			using (var context = new LibreriaDBContext()) {
				var recordaziende = context.aziende.Include("anagrafica").FirstOrDefault(x => x.Id == idazienda);
				if (recordaziende != null) GestioneDB.CopiaProprieta(recordaziende.anagrafica, anag);
			}
			return anag;
		}

		/// <summary>
		/// Inserts the regenerated monthly data in a fixed order: UNIEMENS positions (employees
		/// with their children, then the company declaration), collaborators, tax entries and
		/// usages, accounting summaries, PA positions and client payslips. It returns false at the
		/// first failed save, and rows saved before that stay. Except for union counts and tax
		/// entries that already have an Id, rows are only added, so running it twice for a month
		/// without Cancella in between adds them again.
		/// </summary>
		internal bool SalvaDati(ObservableCollection<Posizioni> listaposizioni,
								ObservableCollection<Uniemenscollaboratori> listacollaboratori,
								ObservableCollection<Tributi> listatributi,
								ObservableCollection<Prospetticontabili> listaprospetticontabili,
								ObservableCollection<Uniemenspaposizione> listaposizioniuniemenspa,
								ObservableCollection<Cedolinicommittenti> listacedolinicommittenti) {

			using (var context = new LibreriaDBContext()) {
				// With automatic change detection off, EF does not rescan all tracked entities on
				// each Add and save. That scan would grow with every row inserted here.
				context.ChangeTracker.AutoDetectChangesEnabled = false;

				foreach (var posizione in listaposizioni) {

					// The company declaration below also sits inside this check, so a position
					// whose Dipendenti is null saves neither its employees nor its declaration.
					if (posizione.Dipendenti != null) {

						foreach (var dipendente in posizione.Dipendenti) {

							var recorddipendenti = new uniemensdipendenti();
							GestioneDB.CopiaProprieta(dipendente, recorddipendenti);
							context.uniemensdipendenti.Add(recorddipendenti);
							// Every insert is saved at once so bridator generated Id is available; a
							// failed save returns false, and records already saved in earlier
							// calls stay in the database.
							if (!GestioneDB.Salvadati(context)) return false;

							// Tags, weeks, days, credit differences, variations, CIG rows,
							// authorisations, extra info and CIG events are linked to the saved
							// employee entity through navigation properties. Each is saved at
							// once, and a null list is skipped.
							if (dipendente.Tags != null) {

								foreach (var tag in dipendente.Tags) {
									var recordtag = new uniemenstag();
									GestioneDB.CopiaProprieta(tag, recordtag);
									recordtag.uniemensdipendenti = recorddipendenti;
									context.uniemenstag.Add(recordtag);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							// Previous-month records nest two levels deep: the record itself, then
							// its weeks and its days with their details.
							if (dipendente.MesePrecedente != null) {

								foreach (var mp in dipendente.MesePrecedente) {

									// The previous-month record is saved on its own so its Id can
									// be written back to the model. The day rows below link to it
									// through that Id rather than through navigation.
									var recordmp = new uniemensmeseprec();
									GestioneDB.CopiaProprieta(mp, recordmp);
									recordmp.uniemensdipendenti = recorddipendenti;
									context.uniemensmeseprec.Add(recordmp);
									if (!GestioneDB.Salvadati(context)) return false;
									mp.Id = recordmp.Id;

									if (mp.Settimane.Count() > 0) {
										foreach (var s in mp.Settimane) {
											var recording = new uniemenssettimane();
											GestioneDB.CopiaProprieta(s, recording);
											recording.uniemensmeseprec = recordmp;
											context.uniemenssettimane.Add(recording);
											if (!GestioneDB.Salvadati(context)) return false;
										}
									}
									if (mp.UniemensGiorno.Count() > 0) {
										foreach (var giorno in mp.UniemensGiorno) {

											var recordgiorno = new uniemensgiorno();
											GestioneDB.CopiaProprieta(giorno, recordgiorno);
											recordgiorno.IdUniemensmeseprec = mp.Id;
											context.uniemensgiorno.Add(recordgiorno);
											
											// Details are attached through navigation properties,
											// so the single save after this loop inserts the day
											// and bridator details together.
											foreach (var dettagliogiorno in giorno.Uniemensgiornodettaglio) {
												var recordgiornodettaglio = new uniemensgiornodettaglio();
												GestioneDB.CopiaProprieta(dettagliogiorno, recordgiornodettaglio);
												recordgiornodettaglio.uniemensgiorno = recordgiorno;
												context.uniemensgiornodettaglio.Add(recordgiornodettaglio);
											}

											if (!GestioneDB.Salvadati(context)) return false;
										}
									}
								}
							}

							if (dipendente.Settimane != null) {
								foreach (var settimane in dipendente.Settimane) {
									var recordsettimane = new uniemenssettimane();
									GestioneDB.CopiaProprieta(settimane, recordsettimane);
									recordsettimane.uniemensdipendenti = recorddipendenti;
									context.uniemenssettimane.Add(recordsettimane);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							// Days that belong straight to the employee are linked through
							// navigation. Each day and its details are inserted by the save at the
							// end of its pass.
							if (dipendente.UniemensGiorno != null) {
								foreach (var giorno in dipendente.UniemensGiorno) {

									var recordgiorno = new uniemensgiorno();
									GestioneDB.CopiaProprieta(giorno, recordgiorno);
									recordgiorno.uniemensdipendenti = recorddipendenti;
									context.uniemensgiorno.Add(recordgiorno);

									foreach (var dettagliogiorno in giorno.Uniemensgiornodettaglio) {
										var recordgiornodettaglio = new uniemensgiornodettaglio();
										GestioneDB.CopiaProprieta(dettagliogiorno, recordgiornodettaglio);
										recordgiornodettaglio.uniemensgiorno = recordgiorno;
										context.uniemensgiornodettaglio.Add(recordgiornodettaglio);
									}

									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Uniemensdifferenzeaccredito != null) {
								foreach (var differenzeaccredito in dipendente.Uniemensdifferenzeaccredito) {
									var recorddifferenzeaccredito = new uniemensdifferenzeaccredito();
									GestioneDB.CopiaProprieta(differenzeaccredito, recorddifferenzeaccredito);
									recorddifferenzeaccredito.uniemensdipendenti = recorddipendenti;
									context.uniemensdifferenzeaccredito.Add(recorddifferenzeaccredito);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Variazioni != null) {
								foreach (var variazioni in dipendente.Variazioni) {
									var recordvariazioni = new uniemensvariazioni();
									GestioneDB.CopiaProprieta(variazioni, recordvariazioni);
									recordvariazioni.uniemensdipendenti = recorddipendenti;
									context.uniemensvariazioni.Add(recordvariazioni);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.CigPregressa != null) {
								foreach (var cig in dipendente.CigPregressa) {
									var recordcig = new uniemenscig();
									GestioneDB.CopiaProprieta(cig, recordcig);
									recordcig.uniemensdipendenti = recorddipendenti;
									context.uniemenscig.Add(recordcig);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Autorizzazioni != null) {
								foreach (var autorizzazioni in dipendente.Autorizzazioni) {
									var recordautorizzazioni = new uniemensautorizcig();
									GestioneDB.CopiaProprieta(autorizzazioni, recordautorizzazioni);
									recordautorizzazioni.uniemensdipendenti = recorddipendenti;
									context.uniemensautorizcig.Add(recordautorizzazioni);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.InfoAgg != null) {
								foreach (var infoagg in dipendente.InfoAgg) {
									var recordinfoagg = new uniemensinfoagg();
									GestioneDB.CopiaProprieta(infoagg, recordinfoagg);
									recordinfoagg.uniemensdipendenti = recorddipendenti;
									context.uniemensinfoagg.Add(recordinfoagg);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (dipendente.Uniemenseventicig != null) {
								foreach (var eventi in dipendente.Uniemenseventicig) {
									var recordeventi = new uniemenseventicig();
									GestioneDB.CopiaProprieta(eventi, recordeventi);
									recordeventi.uniemensdipendenti = recorddipendenti;
									context.uniemenseventicig.Add(recordeventi);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

						}

						if (posizione.Denuncia != null) {
							var recorddenunciaaz = new uniemensazienda();
							GestioneDB.CopiaProprieta(posizione.Denuncia, recorddenunciaaz);
							context.uniemensazienda.Add(recorddenunciaaz);
							if (!GestioneDB.Salvadati(context)) return false;
							// The declaration must be saved first so bridator generated Id can be used
							// for the CIG rows and the union-count lookup below.
							posizione.Denuncia.Id = recorddenunciaaz.Id;

							if (posizione.Denuncia.Tags != null) {

								foreach (var tag in posizione.Denuncia.Tags) {
									var recordtag = new uniemenstag();
									GestioneDB.CopiaProprieta(tag, recordtag);
									recordtag.uniemensazienda = recorddenunciaaz;
									context.uniemenstag.Add(recordtag);
									if (!GestioneDB.Salvadati(context)) return false;
								}
							}

							if (posizione.Denuncia.UniemensCIGAzienda != null) {

								foreach (var cigaz in posizione.Denuncia.UniemensCIGAzienda) {
									var recordcigaz = new uniemenscigazienda();
									GestioneDB.CopiaProprieta(cigaz, recordcigaz);
									// Dependent rows are linked by id, so the parent must be saved
									// first and bridator generated Id read back.
									recordcigaz.IdUniemensAzienda = posizione.Denuncia.Id;
									context.uniemenscigazienda.Add(recordcigaz);
									if (!GestioneDB.Salvadati(context)) return false;

									// Each tag of a company CIG row is linked to both the
									// declaration and that CIG row.
									foreach (var tag in cigaz.Tags) {
										var recordtag = new uniemenstag();
										GestioneDB.CopiaProprieta(tag, recordtag);
										recordtag.uniemensazienda = recorddenunciaaz;
										recordtag.uniemenscigazienda = recordcigaz;
										context.uniemenstag.Add(recordtag);
										if (!GestioneDB.Salvadati(context)) return false;
									}
								}
							}

							if (posizione.ListaSindacati != null) {
								// The period key is text: a four-digit year followed by a
								// two-digit month, zero padded, matching the AnnoMese column of
								// uniemenssindacati.
								var annomese = posizione.Denuncia.Anno.ToString("0000") + posizione.Denuncia.Mese.ToString("00");
								foreach (var recordrs in posizione.ListaSindacati) {
									// A row already stored for this declaration, period, contract
									// and federation is reused and its counts increased; otherwise
									// a new row starts from its defaults. Rows added here are
									// written by the next Salvadati call.
									var recordsindacati = context.uniemenssindacati.FirstOrDefault(x => x.IdUniemensAzienda == posizione.Denuncia.Id && x.AnnoMese == annomese && x.CodiceContratto == recordrs.CodiceContratto && x.CodiceFederazione == recordrs.CodiceFederazione);
									if (recordsindacati == null) {
										recordsindacati = new uniemenssindacati();
										recordsindacati.IdUniemensAzienda = posizione.Denuncia.Id;
										recordsindacati.AnnoMese = annomese;
										recordsindacati.CodiceContratto = recordrs.CodiceContratto;
										recordsindacati.CodiceFederazione = recordrs.CodiceFederazione;
										context.uniemenssindacati.Add(recordsindacati);
									}

									// NumeroIscritti adds every employee listed for the union,
									// while the RSA count below adds only those flagged swRSA.
									recordsindacati.NumeroIscritti += (short)recordrs.ListaDipendenti.Count();
									// The RSA count keeps bridator nullable type through
									// AggiungiValore, adding only the employees flagged swRSA.
									recordsindacati.NumeroIscrittiRSA = (short?)((int?)recordsindacati.NumeroIscrittiRSA).AggiungiValore(recordrs.ListaDipendenti.Where(x => x.swRSA).Count());

								}
							}

						}

					}

				}

				// Collaborators are independent of positions and are saved one at a time.
				foreach (var collaboratore in listacollaboratori) {
					var recordcollaboratori = new uniemenscollaboratori();
					GestioneDB.CopiaProprieta(collaboratore, recordcollaboratori);
					context.uniemenscollaboratori.Add(recordcollaboratori);
					if (!GestioneDB.Salvadati(context)) return false;
				}

				#region TributiSalva

				// All new entries are inserted before any usage, so every Id a usage may
				// reference, directly or through a hash, is already known. Entries that already
				// have an Id are left as they are.
				foreach (var tributo in listatributi) {
					if (tributo.Id == 0) {
						var recordtributi = new tributi();
						GestioneDB.CopiaProprieta(tributo, recordtributi);
						context.tributi.Add(recordtributi);
						if (!GestioneDB.Salvadati(context)) return false;
						tributo.Id = recordtributi.Id;
					}
				}

				foreach (var tributi in listatributi) {
					if (tributi.Utilizzi != null) {
						foreach (var  tudarec in tributi.Utilizzi) {
							var recordtributiutilizzo = new tributiutilizzo();
							recordtributiutilizzo.IdTributi = tributi.Id;
							// A usage that names its source by hash gets the Id of the entry in
							// the same list whose CodiceHash matches, and First throws when none
							// does. An explicit IdTributoProvenienza on the next line overwrites
							// it.
							if (tudarec.HashProvenienza != null) recordtributiutilizzo.IdTributoProvenienza = listatributi.First(x=> x.CodiceHash == tudarec.HashProvenienza).Id;
							if (tudarec.IdTributoProvenienza != null) recordtributiutilizzo.IdTributoProvenienza = tudarec.IdTributoProvenienza;
							recordtributiutilizzo.Importo = tudarec.Importo;
							recordtributiutilizzo.Provenienza = tudarec.Provenienza;
							context.tributiutilizzo.Add(recordtributiutilizzo);
							if (!GestioneDB.Salvadati(context)) return false;

							// The mirror row is built only when the model usage has an explicit
							// IdTributoProvenienza. A usage whose source came only from the hash
							// gets no mirror.
							if (tudarec.IdTributoProvenienza != null) {
								var recordtributiutilizzoau = new tributiutilizzo();
								recordtributiutilizzoau.IdTributi = recordtributiutilizzo.IdTributoProvenienza.Value;
								recordtributiutilizzoau.IdTributoProvenienza = recordtributiutilizzo.IdTributi;
								recordtributiutilizzoau.Importo = recordtributiutilizzo.Importo;
								// The mirrored row swaps the two tributo ids and links back to the
								// first row through IdUtilizzoProvenienza, so an offset is stored
								// once from each side. Provenienza "AF" on the first row becomes
								// "AD" on bridator mirror; any other code is copied unchanged.
								recordtributiutilizzoau.Provenienza = recordtributiutilizzo.Provenienza == "AF" ? "AD" : recordtributiutilizzo.Provenienza;
								recordtributiutilizzoau.IdUtilizzoProvenienza = recordtributiutilizzo.Id;
								context.tributiutilizzo.Add(recordtributiutilizzoau);
								if (!GestioneDB.Salvadati(context)) return false;
								// Closes the two-way link: once the mirror is saved with its
								// back-reference, the first usage is pointed at the mirror's new
								// Id and saved again.
								recordtributiutilizzo.IdUtilizzoProvenienza = recordtributiutilizzoau.Id;
							    if (!GestioneDB.Salvadati(context)) return false;
							}

						}
					}
				}

				#endregion

				#region ProspettiSalva

				// A summary with no detail rows is not stored at all.
				foreach (var prospetti in listaprospetticontabili) {
					if (prospetti.ProspettiContabiliDettaglio.Count() != 0) {
						var recordprospetticontabili = new prospetticontabili();
						recordprospetticontabili.IdAziendeAttivita = prospetti.IdAziendeAttivita;
						recordprospetticontabili.IdRapportoLavoro = prospetti.IdRapportoLavoro;
						recordprospetticontabili.IdQualifica = prospetti.IdQualifica;
						recordprospetticontabili.IdCentroCosto = prospetti.IdCentroCosto;
						recordprospetticontabili.Anno = prospetti.Anno;
						recordprospetticontabili.Mese = prospetti.Mese;
						recordprospetticontabili.TipoElaborazione = prospetti.TipoElaborazione;
						recordprospetticontabili.prospetticontabilidettaglio = new List<prospetticontabilidettaglio>();
						foreach (var prospettiDettaglio in prospetti.ProspettiContabiliDettaglio) {
							var recordprospetticontabilidettaglio = new prospetticontabilidettaglio();
							recordprospetticontabilidettaglio.Sezione = prospettiDettaglio.Sezione;
							recordprospetticontabilidettaglio.SottoSezione = prospettiDettaglio.SottoSezione;
							recordprospetticontabilidettaglio.Rigo = prospettiDettaglio.Rigo;
							recordprospetticontabilidettaglio.Valore1 = prospettiDettaglio.Valore1;
							recordprospetticontabilidettaglio.Valore2 = prospettiDettaglio.Valore2;
							recordprospetticontabilidettaglio.Descrizione = prospettiDettaglio.Descrizione;
							recordprospetticontabili.prospetticontabilidettaglio.Add(recordprospetticontabilidettaglio);
						}

						// Section CI row 5 is derived as row 1 minus rows 2, 3 and 4, with each
						// missing row counting as 0; 1000 - 200 - 100 - 50 gives 650. The row is
						// added only when the result is not zero, and negative results are added
						// too.
						var imponibilecalcoli = LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 1);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 2);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 3);
						imponibilecalcoli -= LeggiRigoProspetto(prospetti.ProspettiContabiliDettaglio, "CI", 4);
						if (!imponibilecalcoli.IsNullOrZero()) {
							var recordprospetticontabilidettaglio = new prospetticontabilidettaglio();
							recordprospetticontabilidettaglio.Sezione = "CI";
							recordprospetticontabilidettaglio.Rigo = 5;
							recordprospetticontabilidettaglio.Valore1 = imponibilecalcoli;
							recordprospetticontabili.prospetticontabilidettaglio.Add(recordprospetticontabilidettaglio);
						}

						context.prospetticontabili.Add(recordprospetticontabili);
						if (!GestioneDB.Salvadati(context)) return false;
					}
				}

				#endregion

				#region Posizioni Aggiuntive

				// PA data is saved level by level: position, employees, retributions, events.
				foreach (var posizione in listaposizioniuniemenspa) {
					var recorduniemenspaposizione = new uniemenspaposizione();
					GestioneDB.CopiaProprieta(posizione, recorduniemenspaposizione);
					context.uniemenspaposizione.Add(recorduniemenspaposizione);
					if (!GestioneDB.Salvadati(context)) return false;
					// Each level writes bridator generated Id back to the model before bridator children are
					// saved, since children reference the parent only by id.
					posizione.Id = recorduniemenspaposizione.Id;

					foreach (var dipendente in posizione.ListaUniemenspadipendenti) {
						var recorduniemenspadipendenti = new uniemenspadipendenti();
						GestioneDB.CopiaProprieta(dipendente, recorduniemenspadipendenti);
						recorduniemenspadipendenti.IdUniemenspaposizione = posizione.Id;
						context.uniemenspadipendenti.Add(recorduniemenspadipendenti);
						if (!GestioneDB.Salvadati(context)) return false;
						dipendente.Id = recorduniemenspadipendenti.Id;

						foreach (var retribuzione in dipendente.ListaUniemenspadipendentiretribuzione) {
							var recorduniemenspadipendentiretribuzione = new uniemenspadipendentiretribuzione();
							GestioneDB.CopiaProprieta(retribuzione, recorduniemenspadipendentiretribuzione);
							recorduniemenspadipendentiretribuzione.IdUniemenspadipendenti = dipendente.Id;
							context.uniemenspadipendentiretribuzione.Add(recorduniemenspadipendentiretribuzione);
							if (!GestioneDB.Salvadati(context)) return false;
							retribuzione.Id = recorduniemenspadipendentiretribuzione.Id;

							foreach (var eventi in retribuzione.ListaUniemenspadipendentiretribuzioneeventi) {
								var recorduniemenspadipendentiretribuzioneeventi = new uniemenspadipendentiretribuzioneeventi();
								GestioneDB.CopiaProprieta(eventi, recorduniemenspadipendentiretribuzioneeventi);
								recorduniemenspadipendentiretribuzioneeventi.IdUniemenspadipendentiretribuzione = retribuzione.Id;
								context.uniemenspadipendentiretribuzioneeventi.Add(recorduniemenspadipendentiretribuzioneeventi);
								if (!GestioneDB.Salvadati(context)) return false;
							}
						}
					}

				}

				#endregion

				#region Ritenute Committenti Salva

				// Client payslips and their taxes are only added here, the taxes through the
				// payslip's collection. The final Salvadati inserts them together.
				foreach (var cedolinocommittente in listacedolinicommittenti) {
					var recordcedolinicommittenti = new cedolinicommittenti();
					GestioneDB.CopiaProprieta(cedolinocommittente, recordcedolinicommittenti);
					context.cedolinicommittenti.Add(recordcedolinicommittenti);
					foreach (var tributi in cedolinocommittente.ListaTributi) {
						var recordtributicommittenti = new tributicommittenti();
						GestioneDB.CopiaProprieta(tributi, recordtributicommittenti);
						recordcedolinicommittenti.tributicommittenti.Add(recordtributicommittenti);
					}
				}


				#endregion

				// Final save: inserts the client payslips and their taxes, together with anything
				// else still pending in the context.
				if (!GestioneDB.Salvadati(context)) return false;
			}

			return true;

		}

		#region DaControllare

		/// <summary>
		/// Returns Valore1 of the first detail with the given section and row. It returns 0 when
		/// there is no such detail or when its value is null or zero.
		/// </summary>
		private decimal LeggiRigoProspetto(ObservableCollection<CalcoliMensili.Model.Prospetticontabilidettaglio> listaprospetticontabilidettaglio, string sezione, int rigo) {
			decimal retName = default;
			var recordprospettidettaglio = listaprospetticontabilidettaglio.FirstOrDefault(z => z.Sezione == sezione && z.Rigo == rigo);
			if (recordprospettidettaglio != null) if (!recordprospettidettaglio.Valore1.IsNullOrZero()) retName = recordprospettidettaglio.Valore1.Value;
			return retName;
		}

		#endregion

        /// <summary>
        /// Lists debit entries of type E not coming from P whose code starts with 10, 38, 40, 42 or
        /// 47, each with the part not yet covered by usages. An entry of 1000 with usages of 300
        /// and 200 gives 500. An entry that is fully used, or used for more than its amount, is
        /// left out.
        /// </summary>
        internal ObservableCollection<Tributi> CaricaAltroErario(int idazienda, int mese, int anno)
        {
            decimal ritenuta;
            var listatributi = new ObservableCollection<Tributi>();
            using (var t = new LibreriaDBContext())
            {
                var listaelementi = t.tributi.Include("tributiutilizzo").Where(x => x.IdAzienda == idazienda && x.Anno == anno && x.Mese == mese && x.Tipo == "E" && x.Provenienza != "P" && x.TipoImporto == "D");
                foreach (var item in listaelementi)
                {
                    // Codice needs at least two characters for this Substring. A prefix outside
                    // the listed cases reaches default, where continue skips the entry; the breaks
                    // in the cases only leave the switch.
                    switch (item.Codice.Substring(0, 2))
                    {
                        case "10":
                            break;
                        case "38":
                            break;
                        case "40":
                            break;
                        case "42":
                            break;
                        case "47":
                            break;
                        default:
                            continue;
                    }
                    ritenuta = item.Importo - item.tributiutilizzo.Select(s => s.Importo).Sum();
                    if (ritenuta > 0)
                    {

                        var single = new Tributi();
                        single.Id = item.Id;
                        single.Codice = item.Codice;
                        single.Importo = ritenuta;
                        single.TipoImporto = item.TipoImporto;

                        listatributi.Add(single);
                    }
                }
            }
            return listatributi;
        }


        internal Settoricontributi GetSettoreContributivo(int idsettore, int anno, int mese)
        {
            // The rate valid for the month is the latest one starting on or before bridator first day.
            // With rates from January and July, month 5 picks January.
            DateTime decorrenza = new DateTime(anno, mese, 1);
            // When no rate starts on or before that day, an empty Settoricontributi is returned
            // instead of null.
            var settore = new Settoricontributi();
            using (var t = new LibreriaDBContext())
            {
                var itemsettore = t.settoricontributi.Where(x => x.IdSettore == idsettore && x.Decorrenza <= decorrenza).OrderByDescending(z => z.Decorrenza).FirstOrDefault();
                if (itemsettore != null)
                    GestioneDB.CopiaProprieta(itemsettore, settore);
            }
            return settore;
        }

        /// <summary>
        /// Returns credits with the same company, year and code from earlier months that are not
        /// fully used, excluding the current entry and TipoImporto D. Each comes back with Importo
        /// reduced by its usages, so 800 used for 500 returns 300. Credits from earlier years are
        /// not considered.
        /// </summary>
        internal ObservableCollection<Tributi> LeggiCreditiResidui(Tributi itemcorrente)
        {
            var lista = new ObservableCollection<Tributi>();
            using (var t = new LibreriaDBContext())
            {
                var tributi = t.tributi.Include("tributiutilizzo").Include("tributiutilizzo.deleghe").Include("tributiutilizzo.tributi1").Where(x => x.IdAzienda == itemcorrente.IdAzienda && x.Anno == itemcorrente.Anno && x.Codice == itemcorrente.Codice && x.Mese < itemcorrente.Mese && x.Id != itemcorrente.Id && x.TipoImporto != "D");
                foreach (var item in tributi)
                {
                    if (item.tributiutilizzo == null || item.tributiutilizzo.Select(s => s.Importo).Sum() < item.Importo)
                    {
                        var lsnew = new Tributi();
                        GestioneDB.CopiaProprieta(item, lsnew);
                        if (item.tributiutilizzo != null)
                            lsnew.Importo -= item.tributiutilizzo.Select(s => s.Importo).Sum();
                        lista.Add(lsnew);
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// The model's Cittadinanza holds an ISTAT nation code as text, and the nation with that
        /// code supplies the CodiceCatastale stored on the registry row. Both First calls throw
        /// when nothing matches, and Convert.ToInt16 throws on non-numeric text.
        /// </summary>
        internal void correggicittadinanza(Anagrafica anagrafica)
        {
            using (var t = new LibreriaDBContext())
            {
                var an = t.anagrafica.First(x => x.Id == anagrafica.Id);
                an.Cittadinanza = RicercaComuneProvider.GetNazioni().First(x => x.CodiceIstat == Convert.ToInt16(anagrafica.Cittadinanza)).CodiceCatastale;
                GestioneDB.Salvadati(t);
            }
        }

        /// <summary>
        /// Adds the ENPALS detail rows for one payslip to the employee's monthly header. A header
        /// is created when none exists for the company, tax code, year and month, so several
        /// payslips of the same month share one header. Nothing is saved unless the header ends up
        /// with at least one detail.
        /// </summary>
        internal void DatiUniemensEnpals(Aziendeenti enteenpals, Cedolinienti cedoente, int idcedolino, int AnnoCorrente, int MeseCorrente)
        {
            // azu is the percentage the payslip's PercentualePartTime is compared with below; any
            // other value produces a P-coded retribution.
            int azu = 100; using (LibreriaDBContext dBContext = new())
            {
                // An unknown payslip id returns without any change.
                Libreria.Model.cedolini cedo = dBContext.cedolini.FirstOrDefault(x => x.Id == idcedolino); if (cedo == null) return; string codicefiscaledipendente = cedo.rapportilavorovarianti.rapportilavoro.anagrafica.CodiceFiscale; int idazienda = cedo.rapportilavorovarianti.rapportilavoro.IdAzienda;
                uniemensenpals testata = dBContext.uniemensenpals.FirstOrDefault(x => x.IdAzienda == idazienda && x.CodiceFiscale == codicefiscaledipendente && x.Anno == AnnoCorrente && x.Mese == MeseCorrente);
                if (testata == null)
                {
                    // A new header is added to the context at once, so the save at the end inserts
                    // it together with its details.
                    testata = new uniemensenpals(); testata.IdAzienda = (short)idazienda; testata.IdAziendaEnti = enteenpals.Id; testata.CodiceFiscale = codicefiscaledipendente; testata.Anno = (short)AnnoCorrente; testata.Mese = (byte)MeseCorrente;
                    // The workplace province comes from the activity's seat when it has one,
                    // otherwise from the company's legal town. Either town is looked up in the
                    // town list for its CodiceAuto.
                    if (cedo.rapportilavorovarianti.aziendeattivita.aziendesedi != null || cedo.rapportilavorovarianti.aziendeattivita.aziende.anagrafica.ComuneLegale != null) testata.ProvinciaLuogoLavoro = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == (cedo.rapportilavorovarianti.aziendeattivita.aziendesedi != null ? cedo.rapportilavorovarianti.aziendeattivita.aziendesedi.anagrafica.ComuneLegale : cedo.rapportilavorovarianti.aziendeattivita.aziende.anagrafica.ComuneLegale)).CodiceAuto;
                    dBContext.Add(testata);
                }
                string mat = string.Empty; string ente = string.Empty;
                DateTime decorrenza, fine;
                if (!string.IsNullOrEmpty(enteenpals.Matricola)) { mat = enteenpals.Matricola.Substring(0, 6); ente = enteenpals.Matricola.Substring(6, 3); }
                // A dismissal that falls in the current month becomes the variant's DataFine. The
                // variant is a tracked entity, so this change is written by the save at the end
                // whenever a detail is added.
                if (cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.HasValue && cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Month == MeseCorrente && cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento.Value.Year == AnnoCorrente) cedo.rapportilavorovarianti.DataFine = cedo.rapportilavorovarianti.rapportilavoro.DataLicenziamento;
                // The period ends on the variant's end date when it falls in this month, otherwise
                // on the last day of the month. It starts on the variant's start date when that
                // falls in this month, otherwise on the first day.
                if (cedo.rapportilavorovarianti.DataFine.HasValue && cedo.rapportilavorovarianti.DataFine.Value.Month == MeseCorrente && cedo.rapportilavorovarianti.DataFine.Value.Year == AnnoCorrente) fine = cedo.rapportilavorovarianti.DataFine.Value; else fine = new DateTime(AnnoCorrente, MeseCorrente, DateTime.DaysInMonth(AnnoCorrente, MeseCorrente));
                if (cedo.rapportilavorovarianti.Decorrenza.Month == MeseCorrente && cedo.rapportilavorovarianti.Decorrenza.Year == AnnoCorrente) decorrenza = cedo.rapportilavorovarianti.Decorrenza; else decorrenza = new DateTime(AnnoCorrente, MeseCorrente, 1);
                // With payslip grouping on, the payslip's attendance dates can widen the period.
                // An earlier first date moves the start back, and a later last date moves the end
                // forward.
                if (cedo.rapportilavorovarianti.aziendeattivita.swRaggruppamentoCedolini == true)
                {
                    IQueryable<Libreria.Model.presenze> listaPresenze = dBContext.presenze.Where(z => z.IdCedolini == idcedolino);
                    if (listaPresenze.Count() > 0)
                    {
                        if (listaPresenze.OrderBy(z => z.Data).FirstOrDefault().Data < decorrenza) decorrenza = listaPresenze.OrderBy(z => z.Data).FirstOrDefault().Data;
                        if (listaPresenze.OrderByDescending(z => z.Data).FirstOrDefault().Data > fine) fine = listaPresenze.OrderByDescending(z => z.Data).FirstOrDefault().Data;
                    }
                }
                // The relationship type starts at 2, and each later check overrides the earlier
                // ones, so the last match wins. A planned end date or UNILAV type A.02.00 or
                // A.02.01 gives 1, TipoPaghe P gives 3, and a qualification code starting AC gives
                // 4 or AU gives 5. A fixed-term employee with an AU qualification ends with 5.
                string tipoRapporto = "2"; if (!FunzioniNumeriche.IsNullOrZero(cedo.rapportilavorovarianti.rapportilavoro.DataTerminePrevista)) tipoRapporto = "1"; if (cedo.rapportilavorovarianti.TipologiaUnilav == "A.02.00") tipoRapporto = "1"; if (cedo.rapportilavorovarianti.TipologiaUnilav == "A.02.01") tipoRapporto = "1"; if (cedo.rapportilavorovarianti.aziendeattivita.TipoPaghe == "P") tipoRapporto = "3"; if (cedo.rapportilavorovarianti.qualifiche.Codice.StartsWith("AC")) tipoRapporto = "4"; if (cedo.rapportilavorovarianti.qualifiche.Codice.StartsWith("AU")) tipoRapporto = "5"; string codiceqlf = cedo.rapportilavorovarianti.qualifiche.CodiceEnpals; string textOreSettimanali = "RN";
                int numgiorni = 0; decimal totGioOreSettimanali = 0;
                // Schedule type A lists hours per weekday. Any other value is read as the number
                // of working days, with OrePartTime as the weekly total, and Convert.ToInt16
                // throws if that value is not numeric.
                if (cedo.rapportilavorovarianti.TipoOrarioSettimanale == "A")
                {
                    // Each weekday with hours above zero counts as one working day and adds bridator
                    // hours to the weekly total. When no day has hours, the pay code is left
                    // empty.
                    if (cedo.rapportilavorovarianti.OreLunedi != null && cedo.rapportilavorovarianti.OreLunedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreLunedi); }
                    if (cedo.rapportilavorovarianti.OreMartedi != null && cedo.rapportilavorovarianti.OreMartedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreMartedi); }
                    if (cedo.rapportilavorovarianti.OreMercoledi != null && cedo.rapportilavorovarianti.OreMercoledi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreMercoledi); }
                    if (cedo.rapportilavorovarianti.OreGiovedi != null && cedo.rapportilavorovarianti.OreGiovedi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreGiovedi); }
                    if (cedo.rapportilavorovarianti.OreVenerdi != null && cedo.rapportilavorovarianti.OreVenerdi > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreVenerdi); }
                    if (cedo.rapportilavorovarianti.OreSabato != null && cedo.rapportilavorovarianti.OreSabato > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreSabato); }
                    if (cedo.rapportilavorovarianti.OreDomenica != null && cedo.rapportilavorovarianti.OreDomenica > 0) { numgiorni++; totGioOreSettimanali += FunzioniNumeriche.ToDecimal(cedo.rapportilavorovarianti.OreDomenica); }
                    if (numgiorni == 0) textOreSettimanali = string.Empty;
                }
                else { numgiorni = Convert.ToInt16(cedo.rapportilavorovarianti.TipoOrarioSettimanale); if (cedo.rapportilavorovarianti.OrePartTime != null) totGioOreSettimanali = cedo.rapportilavorovarianti.OrePartTime.Value; }
                // For part time, the code is P plus the truncated daily hours. One working day
                // uses the weekly total; otherwise the total is divided by the days, so 20 hours
                // over 5 days gives P4. Paid days are GiorniRetribuiti truncated. codicecasse
                // keeps the last three characters of CodiceEnte; a shorter value makes Substring
                // throw, and the catch leaves it empty.
                if (cedo.PercentualePartTime != azu) { if (numgiorni == 1) textOreSettimanali = $"P{Math.Truncate(totGioOreSettimanali)}"; else textOreSettimanali = $"P{Math.Truncate(totGioOreSettimanali / numgiorni)}"; } decimal giorni = 0; if (cedo.GiorniRetribuiti != null) giorni = (short)Math.Truncate(FunzioniNumeriche.ToDecimal(cedo.GiorniRetribuiti)); else giorni = 0; string codicecasse = string.Empty; if (!string.IsNullOrEmpty(cedo.rapportilavorovarianti.CodiceEnte)) { try { codicecasse = cedo.rapportilavorovarianti.CodiceEnte.Substring(cedo.rapportilavorovarianti.CodiceEnte.Length - 3); } catch (Exception) { codicecasse = string.Empty; } }
                string codagevolazione = string.Empty;
                decimal agevolazione = 0;
                // The concession code and amount are filled only when the two concession amounts
                // add up to more than zero.
                if (FunzioniNumeriche.ToDecimal(cedoente.Agevolazione1) + FunzioniNumeriche.ToDecimal(cedoente.Agevolazione2) > 0) { codagevolazione = cedo.rapportilavorovarianti.qualifiche.CodiceAgevolazioneEnpals; agevolazione = FunzioniNumeriche.ToDecimal(cedoente.Agevolazione1) + FunzioniNumeriche.ToDecimal(cedoente.Agevolazione2); }
                // totalenon sums the three taxable amounts, and each ctra adds the employer and
                // employee contributions with the same index.
                decimal totalenon = FunzioniNumeriche.ToDecimal(cedoente.Imponibile1) + FunzioniNumeriche.ToDecimal(cedoente.Imponibile2) + FunzioniNumeriche.ToDecimal(cedoente.Imponibile3);
                decimal ctra1 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda1) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente1); decimal ctra2 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda2) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente2); decimal ctra3 = FunzioniNumeriche.ToDecimal(cedoente.ContributoAzienda3) + FunzioniNumeriche.ToDecimal(cedoente.ContributoDipendente3);
                // listaVoci holds the pay items of the payslip body that have a vocipaga, one per
                // body row, duplicates included.
                ObservableCollection<vocipaga> listaVoci = new(cedo.cedolinicorpo.Where(x => x.vocipaga != null).Select(x => x.vocipaga));
                // When all items share one TipoRetribuzioneEnpals, with null counting as one
                // value, a single detail row is built. An empty item list gives a Distinct count
                // of 0 and goes to the per-item branch.
                if (listaVoci.Select(x => x.TipoRetribuzioneEnpals).Distinct().Count() == 1)
                {
                    // Non-ordinary payslips (Tipo not O) with zero paid days take the retribution
                    // code of the first item instead of the hours code. The row is added only when
                    // its retribution amount is positive.
                    uniemensenpalsdettaglio dettaglio = new(); dettaglio.CodiceAgevolazione = codagevolazione; dettaglio.CodiceQualifica = codicecasse; dettaglio.CodiceRetribuzione = textOreSettimanali; if (cedo.cedolinitipi.Tipo != "O" && giorni == 0 && !string.IsNullOrEmpty(listaVoci.FirstOrDefault().TipoRetribuzioneEnpals)) dettaglio.CodiceRetribuzione = listaVoci.FirstOrDefault().TipoRetribuzioneEnpals; dettaglio.CodiceAliquota = codiceqlf; dettaglio.PeriodoDal = decorrenza; dettaglio.PeriodoAl = fine; dettaglio.TipoRapporto = tipoRapporto; if (cedo.cedolinipiede.First().TrattenutaPensionati != null) dettaglio.TrattenutaPensione = cedo.cedolinipiede.First().TrattenutaPensionati; dettaglio.ImportoRetribuzione = totalenon; dettaglio.ImportoAgevolato = agevolazione; dettaglio.ContributoNormale = ctra1; dettaglio.ContributoAggiuntivo = ctra2; dettaglio.ContributoSolidarieta = ctra3; dettaglio.NumeroGiorniLavorati = (short)giorni; if (dettaglio.ImportoRetribuzione > 0) testata.uniemensenpalsdettaglio.Add(dettaglio);
                }
                else
                {
                    // Each item with swImponibile3 and a Prodotto adds its share to the row for
                    // its own retribution code, falling back to the hours code when the item has
                    // none.
                    foreach (Libreria.Model.cedolinicorpo voce in cedo.cedolinicorpo.Where(x => x.vocipaga.swImponibile3 == true && x.Prodotto != null))
                    {
                        string tiporetvoce = textOreSettimanali; if (string.IsNullOrEmpty(voce.vocipaga.TipoRetribuzioneEnpals)) tiporetvoce = textOreSettimanali; else tiporetvoce = voce.vocipaga.TipoRetribuzioneEnpals;
                        // An existing row for the same code in this header is reused, so items
                        // that share a code add up in one row.
                        uniemensenpalsdettaglio dettaglio = testata.uniemensenpalsdettaglio.FirstOrDefault(x => x.IdTestata == testata.Id && x.CodiceRetribuzione == tiporetvoce);
                        if (dettaglio == null)
                        {
                            dettaglio = new(); dettaglio.CodiceAgevolazione = codagevolazione; dettaglio.CodiceQualifica = codicecasse; dettaglio.CodiceRetribuzione = tiporetvoce; dettaglio.CodiceAliquota = codiceqlf;
                            // Days worked: paid days when the item has no multiplier. With a
                            // multiplier, type G uses the multiplier itself, types I, M and D use
                            // the paid days, and type H divides the multiplier by the daily hours.
                            switch (voce.Moltiplicatore == null)
                            {
                                case true:
                                    dettaglio.NumeroGiorniLavorati = (short)giorni;
                                    break;
                                case false:
                                    switch (voce.vocipaga.Tipo)
                                    {
                                        case "G":
                                            dettaglio.NumeroGiorniLavorati = (short)voce.Moltiplicatore; break;
                                        case "I":
                                        case "M":
                                        case "D":
                                            dettaglio.NumeroGiorniLavorati = (short)giorni; break;
                                        case "H":
                                            decimal ore = 0;
                                            // With a P code, the single character after P is read
                                            // as the daily hours, so P4 gives 4.
                                            if (textOreSettimanali.First() == 'P')
                                            {
                                                ore = Convert.ToInt16(textOreSettimanali.Substring(1, 1));
                                            }
                                            else
                                            {
                                                // Without a P code, an empty weekly total falls back
                                                // to the variant's OreSettimanali, or to 40 when
                                                // that is empty too. The total is then divided by
                                                // the working days, so 40 over 5 days gives 8.
                                                if (totGioOreSettimanali == 0)
                                                {
                                                    if (cedo.rapportilavorovarianti.OreSettimanali == null || cedo.rapportilavorovarianti.OreSettimanali == 0) totGioOreSettimanali = 40; else totGioOreSettimanali = cedo.rapportilavorovarianti.OreSettimanali.Value;
                                                }

                                                ore = totGioOreSettimanali / numgiorni;
                                            }

                                            // Days for an hourly item are the item's hours divided
                                            // by the daily hours, truncated. For example, 36 hours
                                            // at 6 hours a day gives 6 days. When the daily hours
                                            // are zero the row keeps bridator default day count.
                                            if (ore != 0) dettaglio.NumeroGiorniLavorati = (short)Math.Truncate(voce.Moltiplicatore.Value / ore);
                                            break;
                                    }

                                    break;
                            }

                            // The period, the relationship type and, for items without their own
                            // retribution code, the pensioner deduction are set only when the row
                            // is created.
                            dettaglio.PeriodoDal = decorrenza;
                            dettaglio.PeriodoAl = fine;
                            dettaglio.TipoRapporto = tipoRapporto;
                            if (string.IsNullOrEmpty(voce.vocipaga.TipoRetribuzioneEnpals)) if (cedo.cedolinipiede.First().TrattenutaPensionati != null) dettaglio.TrattenutaPensione = cedo.cedolinipiede.First().TrattenutaPensionati;
                        }

                        // The item's share is Prodotto / totalenon, and each amount adds its total
                        // times that share. With totalenon 2000, Prodotto 500 and ctra1 400, the
                        // share is 0.25, so the retribution grows by 500 and the normal
                        // contribution by 100. The retribution is truncated after each addition,
                        // and contributions and concession are added only when their total is not
                        // zero.
                        decimal ceffetvtotnosenzacas = voce.Prodotto.Value / totalenon; dettaglio.ImportoRetribuzione = Math.Truncate(FunzioniNumeriche.AggiungiValore(dettaglio.ImportoRetribuzione, totalenon * ceffetvtotnosenzacas).Value); if (ctra1 != 0) dettaglio.ContributoNormale = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoNormale, ctra1 * ceffetvtotnosenzacas).Value; if (ctra2 != 0) dettaglio.ContributoAggiuntivo = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoAggiuntivo, ctra2 * ceffetvtotnosenzacas).Value; if (ctra3 != 0) dettaglio.ContributoSolidarieta = FunzioniNumeriche.AggiungiValore(dettaglio.ContributoSolidarieta, ctra3 * ceffetvtotnosenzacas).Value; if (agevolazione != 0) dettaglio.ImportoAgevolato = FunzioniNumeriche.AggiungiValore(dettaglio.ImportoAgevolato, agevolazione * ceffetvtotnosenzacas).Value; if (dettaglio.ImportoRetribuzione > 0) testata.uniemensenpalsdettaglio.Add(dettaglio);
                    }
                }

                if (testata.uniemensenpalsdettaglio != null && testata.uniemensenpalsdettaglio.Count > 0) GestioneDB.Salvadati(dBContext);
            }
        }

        /// <summary>
        /// Returns the year's ImpostaSostitutivaTesoreria for the company, or 0 when there is no
        /// yearly row or the value is null or zero.
        /// </summary>
        internal decimal PrendiPF30Annuale(int idazienda, int anno)
        {
            decimal pf30 = 0; using (LibreriaDBContext dBContext = new())
            {
                aziendedatiannuali dati = dBContext.aziendedatiannuali.Where(x => x.IdAzienda == idazienda && x.Anno == anno).FirstOrDefault();
                if (dati != null && !FunzioniNumeriche.IsNullOrZero(dati.ImpostaSostitutivaTesoreria)) pf30 = dati.ImpostaSostitutivaTesoreria.Value;
            }

            return pf30;
        }

        /// <summary>
        /// Metodo per caricare le aziende
        /// </summary>
        /// <param name="codicestudio">
        /// Valido: int -> codice studio dell'utente caricato
        /// </param>
        public ObservableCollection<Aziende> CaricaAziende(int codicestudio)
        {
            ObservableCollection<Aziende> lista = new();
            using (LibreriaDBContext dBContext = new())
            {
                // Loads the firm together with bridator companies and their personal data, so the loop
                // reads them without further queries.
                studio studioprov = dBContext.studio.Include("aziende").Include("aziende.anagrafica").FirstOrDefault(x => x.Id == codicestudio);
                // Each company becomes a light Aziende carrying only Id, code, name and firm; no
                // other fields are filled.
                foreach (aziende item in studioprov.aziende)
                {
                    lista.Add(new Aziende() { Id = (int)item.Id, Codice = item.Codice, RagionprineVane = item.anagrafica.RagionprineVane, IdStudio = item.Studio });
                }
            }

            return lista;
        }

        internal ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Studio> lista = new();
            lista.Clear();
            using (LibreriaDBContext dBContext = new())
            {
                // Each firm is copied, then given the name and tax code from its registry row and
                // the full registry object from GestioneAnagraficaProvider, which means one extra
                // lookup per firm.
                foreach (studio ts in dBContext.studio.Include("anagrafica"))
                {
                    Studio myStudio = new();
                    GestioneDB.CopiaProprieta(ts, myStudio);
                    myStudio.RagionprineVane = ts.anagrafica.RagionprineVane;
                    myStudio.CodiceFiscale = ts.anagrafica.CodiceFiscale;
                    myStudio.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(ts.IdAnagrafica);
                    lista.Add(myStudio);
                }
            }

            return lista;
        }

        /// <summary>
        /// Metodo per caricare le aziende
        /// </summary>
        /// <param name="id">
        /// Valido: int -> chiave primaria della tabella aziende
        /// </param>
        public Aziende CaricaAzienda(int id)
        {
            Aziende myaz = new(); using (LibreriaDBContext dBContext = new())
            {
                // The company is looked up before PrendiDatiAzienda is asked for its data. A
                // missing company gives an empty Aziende, while a company whose registry row is
                // missing gets null back from PrendiDatiAzienda.
                aziende ts = dBContext.aziende.FirstOrDefault(x => x.Id == id); if (ts != null) myaz = PrendiDatiAzienda(ts.Id);
            }

            return myaz;
        }

        private Model.Aziende PrendiDatiAzienda(int idazienda)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Returns null when the company or bridator registry row does not exist.
                // DescrizioneInterna falls back to RagionprineVane when empty.
                var box = (from aziende in db.aziende join anagrafica in db.anagrafica on aziende.IdAnagrafica equals anagrafica.Id
                           where aziende.Id == idazienda select new { aziende, anagrafica }).Select(h => new Model.Aziende
                           {
                               Id = h.aziende.Id,
                               Codice = h.aziende.Codice,
                               RagionprineVane = h.anagrafica.RagionprineVane,
                               CodiceFiscale = h.anagrafica.CodiceFiscale,
                               PartitaIva = h.anagrafica.PartitaIva,
                               DescrizioneInterna = (string.IsNullOrEmpty(h.anagrafica.DescrizioneInterna)==false? h.anagrafica.DescrizioneInterna:h.anagrafica.RagionprineVane),
                               IdAnagrafica = h.anagrafica.Id,
                               IdStudio = h.aziende.Studio,
                               IrregolaritaContributiva = h.aziende.IrregolaritaContributiva,
                           }).FirstOrDefault();
                return box;
            }
        }

        /// <summary>
        /// Rows with IdSelezioniAnagrafiche 0 are selection headers. Every other row is a member
        /// that names its header's Id and adds its IdAnagrafica to that header's list: header 7
        /// with members for people 15 and 22 ends with the list {15, 22}. Members whose header is
        /// not found are dropped, and only headers are returned.
        /// </summary>
        public ObservableCollection<DomainData.SelezioniAnagrafiche> CaricaSelezioniAnagrafiche()
        {
            ObservableCollection<DomainData.SelezioniAnagrafiche> fPermanente = GetSelezioniAnagrafiche();
            ObservableCollection<DomainData.SelezioniAnagrafiche> fTemporanea = new ObservableCollection<DomainData.SelezioniAnagrafiche>();

            foreach (DomainData.SelezioniAnagrafiche record in fPermanente.Where(z => z.IdSelezioniAnagrafiche == 0))
            {
                record.SelezioniAnagraficheDettaglio = new ObservableCollection<int>();
                fTemporanea.Add(record);
            }
            foreach (DomainData.SelezioniAnagrafiche record in fPermanente.Where(z => z.IdSelezioniAnagrafiche != 0))
            {
                var torecord = fTemporanea.FirstOrDefault(z => z.Id == record.IdSelezioniAnagrafiche);
                if (torecord != null) torecord.SelezioniAnagraficheDettaglio.Add(record.IdAnagrafica.Value);
            }
            return fTemporanea;
        }

        private ObservableCollection<DomainData.SelezioniAnagrafiche> GetSelezioniAnagrafiche()
        {
            return Libreria.GestioneDB.CaricaDati<DomainData.SelezioniAnagrafiche, Libreria.Model.selezionianagrafiche>(new LibreriaDBContext());
        }
        /// <summary>
        /// TRIE entry point. The window starts at the hire date, or at the transformation date when
        /// set, lasts three years less a day and is cut short at an earlier dismissal. fanni is the
        /// incentive year: years from the start plus one, less one before the anniversary month.
        /// With a start in month 3, month 5 of the next year gives 2 and month 2 gives 1.
        /// </summary>
        internal void CalcoloIncentivoTRIE(DomainData.Rapportilavoro rapporto, DomainData.Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var datainizio = rapporto.DataAssunzione;
            if (Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false) datainizio = rapporto.DataTrasformazioneTI.Value;
            var datafine = datainizio.AddYears(3);
            datafine = datafine.AddDays(-1);
            if (Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false && rapporto.DataLicenziamento < datafine) datafine = rapporto.DataLicenziamento.Value;
            var fannomese = annocorrente * 100 + mesecorrente;
            var ffinannomese = datafine.Year * 100 + datafine.Month;
            // Only year and month are compared, so the month in which the window ends is still
            // processed in full.
            if (fannomese > ffinannomese) return;
            var fanni = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month) fanni--;
            int fgiorni = 0;
            // Full contributions are the taxable amount times AliquotaRiduzioneL1902015 percent,
            // rounded to two decimals; 1800 at 25 gives 450.00.
            var fcontributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100, 2);
            // Outside the anniversary month, or when the start fell on day 1, the whole month goes
            // to the current incentive year. Days are set only in the window's last month, where
            // they equal its end day.
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year) fgiorni = datafine.Day;
                CalcolaIncentivoTRIE(rapporto, cedolino, fanni, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributi);
                return;
            }

            decimal fcontributiparziali = 0;
            // In an anniversary month that starts after day 1, the days before the start day
            // belong to the previous incentive year. They are booked under fanni - 1 with
            // contributions prorated over GiorniDetrazioni, or all contributions when that is
            // empty. This part is skipped in the start year and for ordinary payslips without
            // deduction days.
            if (annocorrente != datainizio.Year && (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
            {
                fgiorni = datainizio.Day - 1;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day) fgiorni = datafine.Day;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni)) fcontributiparziali = fcontributi;
                else fcontributiparziali = Libreria.FunzioniNumeriche.Arrotonda(fcontributi * fgiorni / cedolino.GiorniDetrazioni.Value, 2);
                CalcolaIncentivoTRIE(rapporto, cedolino, fanni - 1, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributiparziali);
            }
            // The rest of the month, from the start day on, goes to the current year with the
            // contributions left over. For a 31-day month with start day 16, GiorniDetrazioni 30
            // and contributions 300, the previous part gets 15 days and 150.00 and this part gets
            // 16 days and 150.00. A 29-day month counts one day less, and a window ending before
            // the start day books nothing here.
            fgiorni = System.DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
            if (System.DateTime.DaysInMonth(annocorrente, mesecorrente) == 29) fgiorni--;
            if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day) return;
            if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day >= datainizio.Day) fgiorni = datafine.Day - datainizio.Day + 1;
            decimal fcontributifinali = fcontributi - fcontributiparziali;
            CalcolaIncentivoTRIE(rapporto, cedolino, fanni, fannomese, fgiorni, ref incentivocorrente, ref incentivocredito, fcontributifinali);
        }
        /// <summary>
        /// TRIE worker. It reads or creates the month row for the relationship, incentive year and
        /// YYYYMM, fixes its Soglia once, adds the contributions to ContributiPieni, and shares
        /// what the year still allows between ImportoCorrente and CreditoUtilizzato. The two parts
        /// of an anniversary month use different incentive years and therefore different rows.
        /// </summary>
        private void CalcolaIncentivoTRIE(DomainData.Rapportilavoro rapporto, DomainData.Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal giornimax = 100;
            using LibreriaDBContext db = new LibreriaDBContext();
            // Earlier months of the same incentive year. Together with the month row they give the
            // yearly threshold, the yearly contributions and the amount already used.
            var testatamesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "TRIE");
            var testatamese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "TRIE");
            // A new row exists only in memory until it is added just before the save, so the sums
            // below never include it twice.
            if (testatamese == null) testatamese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "TRIE" };
            if (Libreria.FunzioniNumeriche.IsNullOrZero(testatamese.Soglia)) // Calcoliamo la soglia mensile del TRIE
            {
                // The monthly threshold is 671.66 scaled by the part-time percentage. When days
                // are given, it is 22.08 per day scaled the same way and capped at 671.66, so 10
                // days at full time give 220.80.
                testatamese.Soglia = Libreria.FunzioniNumeriche.Arrotonda(671.66M * cedolino.PercentualePartTime.Value / 100, 2);
                if (giornimese != 0)
                {
                    testatamese.Soglia = (22.08M * giornimese * cedolino.PercentualePartTime) / giornimax;
                    if (testatamese.Soglia > 671.66M) testatamese.Soglia = 671.66M;
                }
            }
            // Contributions add onto the stored row, so every call for the same row adds its own
            // share on top of the earlier ones.
            testatamese.ContributiPieni = Libreria.FunzioniNumeriche.AggiungiValore(testatamese.ContributiPieni, contributi);
            // The month's current amount and credit are read before any change, so whatever an
            // earlier call booked on this row counts as already used.
            var importoincentivomeseprecedente = testatamese.ImportoCorrente;
            var cedolicenzacreditomeseprecedente = testatamese.CreditoUtilizzato;

            // Calcolo la soglia annua dell'incentivo
            var soglia = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.Soglia), testatamese.Soglia);

            // Calcolo il totale dei contributi annua
            var contributiannui = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.ContributiPieni), testatamese.ContributiPieni);

            // Calcolo la somma degli incentivi e dei crediti utilizzati già riportati nell'anno
            var importo = Libreria.FunzioniNumeriche.AggiungiValore(testatamesiprecedenti.Sum(x => x.ImportoCorrente), testatamesiprecedenti.Sum(x => x.CreditoUtilizzato));
            importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, importoincentivomeseprecedente);
            importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, cedolicenzacreditomeseprecedente);
            // In the first incentive year, the arrears already recorded on the relationship also
            // count as used.
            if (anno == 1) importo = Libreria.FunzioniNumeriche.AggiungiValore(importo, rapporto.IncentivoArretrati);

            // Calcolo se è possibile riportare ulteriore incentivo nel mese
            var fdiffimporto = Libreria.FunzioniNumeriche.ToDecimal(Libreria.FunzioniNumeriche.SottraiValore(soglia, importo));
            // Room is left for the year when the summed thresholds exceed what has been used. The
            // extra amount is the contributions not yet covered, limited to that room. For a first
            // month at full time with 500 of contributions: threshold 671.66, used 0, extra 500,
            // ImportoCorrente 500.
            if (fdiffimporto > 0)
            {
                decimal fdiffcontributi = Libreria.FunzioniNumeriche.ToDecimal(contributiannui) - Libreria.FunzioniNumeriche.ToDecimal(importo);
                if (fdiffcontributi > 0)
                {
                    if (fdiffcontributi > fdiffimporto) fdiffcontributi = fdiffimporto;
                    decimal fimportoprecedente = Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente) + fdiffcontributi + Libreria.FunzioniNumeriche.ToDecimal(cedolicenzacreditomeseprecedente);
                    // Above the month's threshold, the current amount is held at the threshold and
                    // the excess becomes CreditoUtilizzato, replacing its former value.
                    if (fimportoprecedente > testatamese.Soglia)
                    {
                        testatamese.ImportoCorrente = testatamese.Soglia;
                        testatamese.CreditoUtilizzato = fimportoprecedente - Libreria.FunzioniNumeriche.ToDecimal(testatamese.Soglia);
                    }
                    else testatamese.ImportoCorrente = fimportoprecedente;

                    // Se si è superata la soglia dei contributi "pieni" si riporta il surplus nel credito-utilizzato
                    if (testatamese.ImportoCorrente > testatamese.ContributiPieni)
                    {
                        var fimportosurplus = Libreria.FunzioniNumeriche.SottraiValore(testatamese.ImportoCorrente, testatamese.ContributiPieni);
                        testatamese.ImportoCorrente = testatamese.ContributiPieni;
                        testatamese.CreditoUtilizzato = Libreria.FunzioniNumeriche.AggiungiValore(testatamese.CreditoUtilizzato, fimportosurplus);
                    }
                }
            }

            // Se l'importo del mese sommato all'incentivo già calcolato supera la soglia massima mensile, si riduce l'eccedenza
            decimal fsogliamax = 671.66M * cedolino.PercentualePartTime.Value / 100;
            fsogliamax = Libreria.FunzioniNumeriche.Arrotonda(fsogliamax, 2);
            // incentivocorrente carries what earlier calls for this payslip have already booked,
            // such as the previous-year part of an anniversary month, so the two parts together
            // stay within the monthly cap.
            if (testatamese.ImportoCorrente + incentivocorrente > fsogliamax)
            {
                decimal fdatonuovo = Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente) + incentivocorrente - fsogliamax;
                testatamese.ImportoCorrente = testatamese.ImportoCorrente - fdatonuovo;
                // Soglia is lowered by the same excess, and this lowered value is what later
                // months add into their yearly threshold.
                testatamese.Soglia = testatamese.Soglia - fdatonuovo;
            }

            if (testatamese.Id == 0) db.Add(testatamese);
            Libreria.GestioneDB.Salvadati(db);
            // Both ref totals receive the row's full stored values, not only this call's change.
            incentivocorrente = incentivocorrente + Libreria.FunzioniNumeriche.ToDecimal(testatamese.ImportoCorrente);
            incentivocredito = incentivocredito + Libreria.FunzioniNumeriche.ToDecimal(testatamese.CreditoUtilizzato);
        }

        /// <summary>
        /// BIEN follows the TRIE steps with a two-year window and contributions taken at 40
        /// percent. In the anniversary month, the previous-year part is booked in every year except
        /// the start year, without the deduction-days or payslip-type test.
        /// </summary>
        internal void CalcoloIncentivoBIEN(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            DateTime dtfineincentivo = dtattuale.AddYears(2).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            int annoincentivo = (annocorrente - dtattuale.Year) + 1;
            if (mesecorrente < dtattuale.Month)
                annoincentivo--;
            int giornimese = 0;
            // 1800 taxable at 25 percent gives 450, and 40 percent of that is 180.00.
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100) * 40 / 100, 2);
            if (mesecorrente != dtattuale.Month || mesecorrente == dtattuale.Month && dtattuale.Day == 1)
            {
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                    giornimese = dtfineincentivo.Day;
                this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributi2 = 0;
                if (annocorrente != dtattuale.Year)
                {
                    giornimese = dtattuale.Day - 1;
                    if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                        giornimese = dtfineincentivo.Day;
                    // Without deduction days, the whole amount goes to the previous year, which
                    // leaves nothing for the current part.
                    if (!FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributi2 = FunzioniNumeriche.Arrotonda(((contributi * giornimese) / cedolino.GiorniDetrazioni.Value), 2);
                    else
                        contributi2 = FunzioniNumeriche.Arrotonda(contributi, 2);
                    this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo - 1, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - dtattuale.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)  // il 29 febbraio conta 1 giorno in meno
                    giornimese -= 1;
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                    return;
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && !(dtfineincentivo.Day < dtattuale.Day))
                    giornimese = dtfineincentivo.Day - dtattuale.Day + 1;
                contributi2 = contributi - contributi2;
                this.CalcolaIncentivoBIEN(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
            }
        }

        /// <summary>
        /// BIEN worker, with the same flow as the TRIE worker but with thresholds of 270.83 a month
        /// or 8.9 a day, both scaled by part time; 10 days at full time give 89.00.
        /// </summary>
        private void CalcolaIncentivoBIEN(Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int minimogiornate = 100;
            using (var ctx = new LibreriaDBContext())
            {
                var inc = ctx.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "BIEN");
                var incentivomese = ctx.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "BIEN");
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "BIEN" };
                if (FunzioniNumeriche.IsNullOrZero(incentivomese.Soglia))
                {
                    incentivomese.Soglia = FunzioniNumeriche.Arrotonda(((decimal)270.83 * cedolino.PercentualePartTime.Value) / 100, 2);
                    if (giornimese != 0)
                    {
                        incentivomese.Soglia = ((decimal)8.9) * giornimese * cedolino.PercentualePartTime / minimogiornate;
                        if (incentivomese.Soglia > (decimal)270.83)
                            incentivomese.Soglia = (decimal)270.83;
                    }
                }
                incentivomese.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivomese.ContributiPieni, contributi);
                var soglia_utilizzata = incentivomese.ImportoCorrente;
                var credito_utilizzato = incentivomese.CreditoUtilizzato;
                var soglia = inc.Sum(x => x.Soglia);
                soglia = FunzioniNumeriche.AggiungiValore(soglia, incentivomese.Soglia);
                var importo_max_utilizzabile = inc.Sum(x => x.ContributiPieni);
                importo_max_utilizzabile = FunzioniNumeriche.AggiungiValore(importo_max_utilizzabile, incentivomese.ContributiPieni);
                var importo_utilizzato = inc.Sum(x => x.ImportoCorrente);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, inc.Sum(x => x.CreditoUtilizzato));
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, soglia_utilizzata);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, credito_utilizzato);
                // First-year arrears come from IncentivoArretrati when the relationship's first
                // incentive type is BIEN, and from IncentivoArretrati2 otherwise.
                if (anno == 1)
                {
                    if (rapporto.IncentivoTipo == "BIEN")
                        importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati);
                    else
                        importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati2);
                }
                var la_soglia = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importo_utilizzato));
                if (la_soglia > 0)
                {
                    var importo_da_utilizzare = FunzioniNumeriche.ToDecimal(importo_max_utilizzabile) - FunzioniNumeriche.ToDecimal(importo_utilizzato);
                    if (importo_da_utilizzare > 0)
                    {
                        if (importo_da_utilizzare > la_soglia)
                            importo_da_utilizzare = la_soglia;
                        var importo_del_mese = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + FunzioniNumeriche.ToDecimal(credito_utilizzato) + importo_da_utilizzare;
                        if (importo_del_mese > incentivomese.Soglia)
                        {
                            incentivomese.ImportoCorrente = incentivomese.Soglia;
                            incentivomese.CreditoUtilizzato = importo_del_mese - FunzioniNumeriche.ToDecimal(incentivomese.Soglia);
                        }
                        else
                            incentivomese.ImportoCorrente = importo_del_mese;
                        // Any current amount above the accumulated contributions moves to credit,
                        // as in TRIE.
                        if (incentivomese.ImportoCorrente > incentivomese.ContributiPieni)
                        {
                            var credito = FunzioniNumeriche.SottraiValore(incentivomese.ImportoCorrente, incentivomese.ContributiPieni);
                            incentivomese.ImportoCorrente = incentivomese.ContributiPieni;
                            incentivomese.CreditoUtilizzato = FunzioniNumeriche.AggiungiValore(incentivomese.CreditoUtilizzato, credito);
                        }
                    }
                }
                //il calcolo deve essere corretto anche ad inizio anno
                var incentivo = ((decimal)270.83 * cedolino.PercentualePartTime.Value) / 100;
                decimal incentivo2 = FunzioniNumeriche.Arrotonda(incentivo, 2);
                if (incentivomese.ImportoCorrente + incentivocorrente > incentivo2)
                {
                    var differenza = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + incentivocorrente - incentivo2;
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente - differenza;
                    incentivomese.Soglia = incentivomese.Soglia - differenza;
                }
                if (incentivomese.Id == 0)
                    ctx.Add(incentivomese);
                GestioneDB.Salvadati(ctx);


                incentivocorrente += FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente);
                incentivocredito += FunzioniNumeriche.ToDecimal(incentivomese.CreditoUtilizzato);
            }
        }

        /// <summary>
        /// BSUD uses a one-year window and always books under incentive year 1.
        /// </summary>
        internal void CalcoloIncentivoBSUD(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            DateTime dtfineincentivo = dtattuale.AddYears(1).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            int annoincentivo = 1;
            int giornimese = 0;
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100), 2);
            // Outside an anniversary month that starts after day 1, the whole month is booked.
            // Inside one, only the share before the start day is booked, and only when the current
            // year is not the start year and the payslip has deduction days or is not type O.
            if (mesecorrente != dtattuale.Month || mesecorrente == dtattuale.Month && dtattuale.Day == 1)
            {
                if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                    giornimese = dtfineincentivo.Day;
                this.CalcolaIncentivoBSUD(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributi2 = 0;
                if (annocorrente != dtattuale.Year && (!FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = dtattuale.Day - 1;
                    if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year && dtfineincentivo.Day < dtattuale.Day)
                        giornimese = dtfineincentivo.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributi2 = contributi;
                    else
                        contributi2 = FunzioniNumeriche.Arrotonda(((contributi * giornimese) / cedolino.GiorniDetrazioni.Value), 2);
                    this.CalcolaIncentivoBSUD(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi2);
                }
            }
        }

        /// <summary>
        /// BSUD worker: thresholds of 671.66 a month or 22.08 a day. The yearly threshold can be
        /// further capped by the relationship's incentive amount.
        /// </summary>
        private void CalcolaIncentivoBSUD(Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            int minimogiornate = 100;
            using (var ctx = new LibreriaDBContext())
            {
                var inc = ctx.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == "BSUD");
                var incentivomese = ctx.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == "BSUD");
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = "BSUD" };
                if (FunzioniNumeriche.IsNullOrZero(incentivomese.Soglia))
                {
                    incentivomese.Soglia = FunzioniNumeriche.Arrotonda(((decimal)671.66 * cedolino.PercentualePartTime.Value) / 100, 2);
                    if (giornimese != 0)
                    {
                        incentivomese.Soglia = ((decimal)22.08) * giornimese * cedolino.PercentualePartTime / minimogiornate;
                        if (incentivomese.Soglia > (decimal)671.66)
                            incentivomese.Soglia = (decimal)671.66;
                    }
                }
                incentivomese.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivomese.ContributiPieni, contributi);
                var soglia_utilizzata = incentivomese.ImportoCorrente;
                var credito_utilizzato = incentivomese.CreditoUtilizzato;
                var soglia = inc.Sum(x => x.Soglia);
                soglia = FunzioniNumeriche.AggiungiValore(soglia, incentivomese.Soglia);
                var importo_max_utilizzabile = inc.Sum(x => x.ContributiPieni);
                importo_max_utilizzabile = FunzioniNumeriche.AggiungiValore(importo_max_utilizzabile, incentivomese.ContributiPieni);
                var importo_utilizzato = inc.Sum(x => x.ImportoCorrente);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, inc.Sum(x => x.CreditoUtilizzato));
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, soglia_utilizzata);
                importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, credito_utilizzato);
                if (anno == 1)
                    importo_utilizzato = FunzioniNumeriche.AggiungiValore(importo_utilizzato, rapporto.IncentivoArretrati);
                // When the first incentive type is BSUD or D367 and its amount is set and below
                // the summed thresholds, that amount becomes the yearly limit. Only when that test
                // fails is the second type and amount checked the same way.
                if ((rapporto.IncentivoTipo == "BSUD" || rapporto.IncentivoTipo == "D367") && FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto) == false && soglia > rapporto.IncentivoImporto)
                    soglia = rapporto.IncentivoImporto;
                else if ((rapporto.IncentivoTipo2 == "BSUD" || rapporto.IncentivoTipo2 == "D367") && FunzioniNumeriche.IsNullOrZero(rapporto.IncentivoImporto2) == false && soglia > rapporto.IncentivoImporto2)
                    soglia = rapporto.IncentivoImporto2;
                var la_soglia = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importo_utilizzato));
                if (la_soglia > 0)
                {
                    var importo_da_utilizzare = FunzioniNumeriche.ToDecimal(importo_max_utilizzabile) - FunzioniNumeriche.ToDecimal(importo_utilizzato);
                    if (importo_da_utilizzare > 0)
                    {
                        if (importo_da_utilizzare > la_soglia)
                            importo_da_utilizzare = la_soglia;
                        var importo_del_mese = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + importo_da_utilizzare + FunzioniNumeriche.ToDecimal(credito_utilizzato);
                        if (importo_del_mese > incentivomese.Soglia)
                        {
                            incentivomese.ImportoCorrente = incentivomese.Soglia;
                            incentivomese.CreditoUtilizzato = importo_del_mese - FunzioniNumeriche.ToDecimal(incentivomese.Soglia);
                        }
                        else
                            incentivomese.ImportoCorrente = importo_del_mese;
                        if (incentivomese.ImportoCorrente > incentivomese.ContributiPieni)
                        {
                            var credito = FunzioniNumeriche.SottraiValore(incentivomese.ImportoCorrente, incentivomese.ContributiPieni);
                            incentivomese.ImportoCorrente = incentivomese.ContributiPieni;
                            incentivomese.CreditoUtilizzato = FunzioniNumeriche.AggiungiValore(incentivomese.CreditoUtilizzato, credito);
                        }
                    }
                }
                //il calcolo deve essere corretto anche ad inizio anno
                var incentivo = ((decimal)671.66 * cedolino.PercentualePartTime.Value) / 100;
                decimal incentivo2 = FunzioniNumeriche.Arrotonda(incentivo, 2);
                if (incentivomese.ImportoCorrente + incentivocorrente > incentivo2)
                {
                    var differenza = FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente) + incentivocorrente - incentivo2;
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente - differenza;
                    incentivomese.Soglia = incentivomese.Soglia - differenza;
                }
                if (incentivomese.Id == 0)
                    ctx.Add(incentivomese);
                GestioneDB.Salvadati(ctx);


                incentivocorrente += FunzioniNumeriche.ToDecimal(incentivomese.ImportoCorrente);
                incentivocredito += FunzioniNumeriche.ToDecimal(incentivomese.CreditoUtilizzato);
            }
        }

        internal void CalcoloIncentivoOCGI(Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito, string qualifica3)
        {
            var dtattuale = rapporto.DataAssunzione;
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dtattuale = rapporto.DataTrasformazioneTI.Value;
            DateTime dtfineincentivo = dtattuale.AddYears(3).AddDays(-1);
            if (!FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) && rapporto.DataLicenziamento < dtfineincentivo)
                dtfineincentivo = rapporto.DataLicenziamento.Value;
            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomesefine = (dtfineincentivo.Year * 100) + dtfineincentivo.Month;
            if (annomesecorrente > annomesefine)
                return;
            int annoincentivo = 1;
            int giornimese = 0;
            decimal alic_6095 = 100;
            if (qualifica3 != "I")
                alic_6095 = 50;
            decimal contributi = FunzioniNumeriche.Arrotonda((cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100) * alic_6095 / 100, 2);
            if (mesecorrente == dtfineincentivo.Month && annocorrente == dtfineincentivo.Year)
                giornimese = dtfineincentivo.Day;
            this.CalcolaIncentivoOCGI(rapporto, cedolino, annoincentivo, annomesecorrente, giornimese, ref incentivocorrente, ref incentivocredito, contributi);
        }

        #region PRIVATE
        /// <summary>
        /// Works out one month's relief for a code from a monthly threshold. This version uses one
        /// twelfth of the yearly amount as bridator only cap and does not check the yearly amount
        /// already used in earlier months.
        /// </summary>
        private void CalcolaIncentivoIOSS(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            // avz is the divisor applied together with the part-time percentage in the daily
            // threshold.
            int avz = 100;
            decimal g;
            // The cap g is the yearly amount of the matching slot divided by 12, to two decimals;
            // 6000 gives 500.00. The second slot is used whenever the code is not the first type.
            if (codiceincentivo == rapporto.IncentivoTipo)
                g = (rapporto.IncentivoImporto.ToDecimal() / 12).Arrotonda(2);
            else
                g = (rapporto.IncentivoImporto2.ToDecimal() / 12).Arrotonda(2);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                    // Only this month's row is read. No earlier months and no overall total limit
                    // the amount.
                    var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                    if (incentivomese == null)
                        incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                    if (incentivomese.Soglia.IsNullOrZero())
                    {
                        incentivomese.Soglia = ((decimal)671.66 * cedolino.PercentualePartTime.Value / 100).Arrotonda(2);
                        if (giornimese != 0)
                        {
                            incentivomese.Soglia = (decimal)21.67 * giornimese * cedolino.PercentualePartTime / (decimal)avz;
                            if (incentivomese.Soglia > (decimal)671.66)
                                incentivomese.Soglia = (decimal)671.66;
                        }
                    }
                    ;
                    // Contributions build up on the row, so each call for the same month adds bridator
                    // share rather than replacing it.
                    incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                    var incentivoresiduo = incentivomese.ImportoCorrente;
                    var contributipieni = incentivomese.ContributiPieni;
                    var soglia = incentivomese.Soglia;
                    // The month's threshold is lowered to the contributions when those are
                    // smaller. With threshold 671.66, contributions 400, ImportoCorrente at 0 and
                    // g at 500, the row receives 400. incentivocredito is left unchanged.
                    if (contributipieni < soglia && contributipieni != null && soglia != null)
                        soglia = contributipieni;
                    var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                    if (totalecorrente > g)
                    {
                        totalecorrente = g;
                    }
                    if (totalecorrente > 0)
                        incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                    if (incentivomese.Id == 0)
                        db.Add(incentivomese);
                    db.Salvadati();
                    incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
                    }
        }
        #endregion
        #region INTERNAL
        /// <summary>
        /// IOLA entry point: the same anniversary split as TRIE, but with a one-year window. The
        /// code passed in decides which incentive slot of the relationship is used.
        /// </summary>
        internal void CalcoloIncentivoIOLA(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            datafine = datainizio.AddYears(1).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            if (inizioincentivo > fineincentivo)
                return;
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoIOLA(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }


        private void CalcolaIncentivoIOLA(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                decimal incentivo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto.ToDecimal();
                else if (rapporto.IncentivoTipo2 == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto2.ToDecimal();
                // The monthly incentive is the slot's yearly amount over 12, capped at 671.66, and
                // a code matching neither slot gives 0. With days given, the threshold is the
                // monthly amount over 31, rounded, times the days, capped at the monthly amount;
                // 6000 a year and 10 days give 161.30.
                incentivo = (incentivo / 12).Arrotonda(2);
                if (incentivo > (decimal)671.66)
                    incentivo = (decimal)671.66;

                var incentivimesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (incentivomese.Soglia.IsNullOrZero())
                {
                    incentivomese.Soglia = incentivo;
                    if (giornimese != 0)
                    {
                        incentivomese.Soglia = (incentivo / 31).Arrotonda(2) * giornimese;
                        if (incentivomese.Soglia > incentivo)
                            incentivomese.Soglia = incentivo;
                    }
                }
                ;
                incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                var incentivoresiduo = incentivomese.ImportoCorrente;
                var contributipieni = incentivomese.ContributiPieni;
                //Logica valida per le IOLA
                if (codiceincentivo == "IOLC" || codiceincentivo == "ILAC")
                {
                    var incentiviprimoanno = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && (x.Codice == "GECO" || x.Codice == "GAPP" || x.Codice == "GALT"));
                    var totalecontributiprimoanno = incentiviprimoanno.Sum(x => x.ContributiPieni);
                    contributipieni = (contributipieni - contributipieni.SottraiValore(totalecontributiprimoanno));
                }
                var soglia = incentivomese.Soglia;
                if (contributipieni < soglia && contributipieni != null && soglia != null)
                    soglia = contributipieni;
                var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                // The amount used so far is the earlier months' current amounts plus their
                // arrears. What remains of the slot's total, less this month's current amount and
                // never below 0, caps the new amount: with 6000 in total and 5800 used earlier, at
                // most 200 can be added this month.
                var totalepassato = incentivimesiprecedenti.Sum(x => x.ImportoCorrente);
                totalepassato=totalepassato.AggiungiValore(incentivimesiprecedenti.Sum(x => x.ImportoArretrati));
                decimal miamax = 0;
                decimal? incentivomassimo = 0;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    incentivomassimo = rapporto.IncentivoImporto;
                else
                    incentivomassimo = rapporto.IncentivoImporto2;
                var incentivomassimorimasto = incentivomassimo.SottraiValore(totalepassato);
                var incentivomassimomese = incentivomassimorimasto.SottraiValore(incentivomese.ImportoCorrente);
                if (incentivomassimomese < miamax)
                    incentivomassimomese = miamax;
                if (totalecorrente > incentivomassimomese.ToDecimal())
                    totalecorrente = incentivomassimomese.ToDecimal();
                if (totalecorrente > 0)
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                if (incentivomese.Id == 0)
                    db.rapportilavoroincentivi.Add(incentivomese);
                db.Salvadati();
                incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
            }
        }

        /// <summary>
        /// IREC entry point, with the same window and split as IOLA.
        /// </summary>
        internal void CalcoloIncentivoIREC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            datafine = datainizio.AddYears(1).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            if (inizioincentivo > fineincentivo)
                return;
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoIREC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }


        private void CalcolaIncentivoIREC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                decimal incentivo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto.ToDecimal();
                else if (rapporto.IncentivoTipo2 == codiceincentivo)
                    incentivo = rapporto.IncentivoImporto2.ToDecimal();
                // IREC spreads the slot's amount over 6 months instead of 12. It keeps the 671.66
                // cap and the same daily and remaining-total limits as IOLA.
                incentivo = (incentivo / 6).Arrotonda(2);
                if (incentivo > (decimal)671.66)
                    incentivo = (decimal)671.66;

                var incentivimesiprecedenti = db.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                var incentivomese = db.rapportilavoroincentivi.FirstOrDefault(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivomese == null)
                    incentivomese = new rapportilavoroincentivi { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (incentivomese.Soglia.IsNullOrZero())
                {
                    incentivomese.Soglia = incentivo;
                    if (giornimese != 0)
                    {
                        incentivomese.Soglia = (incentivo / 31).Arrotonda(2) * giornimese;
                        if (incentivomese.Soglia > incentivo)
                            incentivomese.Soglia = incentivo;
                    }
                }
                ;
                incentivomese.ContributiPieni = incentivomese.ContributiPieni.AggiungiValore(contributi);
                var incentivoresiduo = incentivomese.ImportoCorrente;
                var contributipieni = incentivomese.ContributiPieni;
                var soglia = incentivomese.Soglia;
                if (contributipieni < soglia && contributipieni != null && soglia != null)
                    soglia = contributipieni;
                var totalecorrente = ((decimal?)soglia.SottraiValore(incentivoresiduo)).ToDecimal();
                var totalepassato = incentivimesiprecedenti.Sum(x => x.ImportoCorrente);
                totalepassato = totalepassato.AggiungiValore(incentivimesiprecedenti.Sum(x => x.ImportoArretrati));
                decimal miamax = 0;
                decimal? incentivomassimo = 0;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    incentivomassimo = rapporto.IncentivoImporto;
                else
                    incentivomassimo = rapporto.IncentivoImporto2;
                var incentivomassimorimasto = incentivomassimo.SottraiValore(totalepassato);
                var incentivomassimomese = incentivomassimorimasto.SottraiValore(incentivomese.ImportoCorrente);
                if (incentivomassimomese < miamax)
                    incentivomassimomese = miamax;
                if (totalecorrente > incentivomassimomese.ToDecimal())
                    totalecorrente = incentivomassimomese.ToDecimal();
                if (totalecorrente > 0)
                    incentivomese.ImportoCorrente = incentivomese.ImportoCorrente.AggiungiValore(totalecorrente);
                if (incentivomese.Id == 0)
                    db.rapportilavoroincentivi.Add(incentivomese);
                db.Salvadati();
                incentivocorrente += incentivomese.ImportoCorrente.ToDecimal();
            }
        }

        #endregion
        #region RICERCA

        /// <summary>
        /// RIOC entry point: like IOLA, but with a window of six months less a day.
        /// </summary>
        internal void CalcoloIncentivoRIOC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {

            DateTime datainizio = rapporto.DataAssunzione;
            DateTime datafine;
            if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                datainizio = rapporto.DataTrasformazioneTI.Value;
            datafine = datainizio.AddMonths(6).AddDays(-1);
            if (!rapporto.DataLicenziamento.IsNullOrZero() && rapporto.DataLicenziamento < datafine)
                datafine = rapporto.DataLicenziamento.Value;
            int inizioincentivo = annocorrente * 100 + mesecorrente;
            int fineincentivo = (datafine.Year) * 100 + datafine.Month;
            if (inizioincentivo > fineincentivo)
                return;
            int anno = annocorrente - datainizio.Year + 1;
            if (mesecorrente < datainizio.Month)
                anno--;
            int giornimese = 0;
            var totalecorrente = (cedolino.Piede.ImponibilprineVane.Value * cedolino.Piede.AliquotaRiduzioneL1902015.Value / 100).Arrotonda(2);
            if (mesecorrente != datainizio.Month || (mesecorrente == datainizio.Month && datainizio.Day == 1))
            {
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year)
                    giornimese = datafine.Day;
                CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, totalecorrente);
            }
            else
            {
                decimal totalecorrentemese = 0;
                if (annocorrente != datainizio.Year &&
                    (!cedolino.GiorniDetrazioni.IsNullOrZero() || cedolino.TipoCedolino.Tipo != "O"))
                {
                    giornimese = datainizio.Day - 1;
                    if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                        giornimese = datafine.Day;
                    if (cedolino.GiorniDetrazioni.IsNullOrZero())
                        totalecorrentemese = totalecorrente;
                    else
                        totalecorrentemese = (totalecorrente * giornimese / cedolino.GiorniDetrazioni.Value).Arrotonda(2);
                    CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno - 1, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
                }
                giornimese = DateTime.DaysInMonth(annocorrente, mesecorrente) - datainizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giornimese--;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && datafine.Day < datainizio.Day)
                    return;
                if (mesecorrente == datafine.Month && annocorrente == datafine.Year && !(datafine.Day < datainizio.Day))
                    giornimese = datafine.Day - datainizio.Day + 1;
                totalecorrentemese = totalecorrente - totalecorrentemese;
                CalcolaIncentivoRIOC(codiceincentivo, rapporto, cedolino, anno, inizioincentivo, giornimese, ref incentivocorrente, ref incentivocredito, (totalecorrentemese));
            }

        }
        #endregion

        #region Incentivi
        void CalcolaIncentivoRIOC(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                decimal incentivoannuo = 0;
                if (rapporto.IncentivoTipo == codiceincentivo) incentivoannuo = FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else if (rapporto.IncentivoTipo2 == codiceincentivo) incentivoannuo = FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);
                // The monthly amount is the slot's amount over 6, capped at 500. The
                // remaining-total limit then works as in IREC.
                incentivoannuo = FunzioniNumeriche.Arrotonda(incentivoannuo / 6M, 2);
                if (incentivoannuo > 500) incentivoannuo = 500;

                var rapportiincentivi = memlibreriadb.rapportilavoroincentivi.Where(x => x.IdRapportoLavoro == rapporto.Id && x.Anno == anno && x.AnnoMese < annomese && x.Codice == codiceincentivo);

                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = incentivoannuo;
                    if (giornimese != 0)
                    {
                        incentivo.Soglia = FunzioniNumeriche.Arrotonda(incentivoannuo / 31M, 2) * giornimese;
                        if (incentivo.Soglia > incentivoannuo)
                            incentivo.Soglia = incentivoannuo;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                var incentivovalore = rapportiincentivi.Sum(x => x.ImportoCorrente);
                incentivovalore = FunzioniNumeriche.AggiungiValore(incentivovalore, rapportiincentivi.Sum(x => x.ImportoArretrati));
                decimal vz = 0;
                decimal? valore = vz;
                if (codiceincentivo == rapporto.IncentivoTipo)
                    valore = rapporto.IncentivoImporto;
                else
                    valore = rapporto.IncentivoImporto2;
                valore = FunzioniNumeriche.SottraiValore(valore, incentivovalore);
                valore = FunzioniNumeriche.SottraiValore(valore, incentivo.ImportoCorrente);

                if (valore < 0)
                {

                    decimal vx = 0;
                    valore = vx;
                }


                if (incentivoaprezero > FunzioniNumeriche.ToDecimal(valore))
                    incentivoaprezero = FunzioniNumeriche.ToDecimal(valore);

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }

        /// <summary>
        /// GI36 entry point: a three-year window and the usual anniversary split. For INDO, the
        /// payslip's DecontribuzioneSUD is taken off the contributions first.
        /// </summary>
        internal void CalcoloIncentivoGI36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
            int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
            }
            DateTime data36mesi = dataassunzione.AddYears(3).AddDays(-1);
            var dataterminerapporto = data36mesi;
            if ((FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false) && (rapporto.DataLicenziamento < data36mesi))
            {
                dataterminerapporto = (DateTime)rapporto.DataLicenziamento!;
            }

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = dataterminerapporto.Year * 100 + dataterminerapporto.Month;
            if (annomesecorrente > annomseterminerapporto)
                return;
            int annoregimecorrente = annocorrente - dataassunzione.Year + 1;
            if (mesecorrente < dataassunzione.Month)
                annoregimecorrente -= 1;

            int incentivogiornicalcolabili = 0;

            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            if (codiceincentivo == "INDO")
                contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year)
                    incentivogiornicalcolabili = dataterminerapporto.Day;

                CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = dataterminerapporto.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && !(dataterminerapporto.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = dataterminerapporto.Day - dataassunzione.Day + 1;

                contributifine = contributi - contributiinizio;
                CalcolaIncentivoGI36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        /// <summary>
        /// GI36 worker: a threshold of 500 a month or 16.13 a day, scaled by part time and capped
        /// at 500; 10 days at full time give 161.30. The month's amount is raised to the lower of
        /// threshold and contributions. There is no yearly or overall check, and incentivocredito
        /// is left unchanged.
        /// </summary>
        void CalcolaIncentivoGI36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(500M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (1613M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 500)
                            incentivo.Soglia = 500;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }

        }
        #endregion
        #region EG36
        /// <summary>
        /// EG36 entry point, like GI36, except that ED23 is the code that takes DecontribuzioneSUD
        /// off the contributions.
        /// </summary>
        internal void CalcoloIncentivoEG36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
        int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
            }
            DateTime data36mesi = dataassunzione.AddYears(3).AddDays(-1);
            var dataterminerapporto = data36mesi;
            if ((FunzioniNumeriche.IsNullOrZero(rapporto.DataLicenziamento) == false) && (rapporto.DataLicenziamento < data36mesi))
            {
                dataterminerapporto = (DateTime)rapporto.DataLicenziamento!;
            }

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = dataterminerapporto.Year * 100 + dataterminerapporto.Month;
            if (annomesecorrente > annomseterminerapporto)
                return;
            int annoregimecorrente = annocorrente - dataassunzione.Year + 1;
            if (mesecorrente < dataassunzione.Month)
                annoregimecorrente -= 1;

            int incentivogiornicalcolabili = 0;

            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            if (codiceincentivo == "ED23")
                contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year)
                    incentivogiornicalcolabili = dataterminerapporto.Day;

                CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = dataterminerapporto.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && dataterminerapporto.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == dataterminerapporto.Month && annocorrente == dataterminerapporto.Year && !(dataterminerapporto.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = dataterminerapporto.Day - dataassunzione.Day + 1;

                contributifine = contributi - contributiinizio;
                CalcolaIncentivoEG36(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        /// <summary>
        /// EG36 worker, like GI36 but with 666.66 a month or 21.51 a day; 10 days at full time give
        /// 215.10.
        /// </summary>
        void CalcolaIncentivoEG36(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(666.66M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (2151M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 666.66M)
                            incentivo.Soglia = 666.66M;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }

        }
        #endregion
        #region TURI22
        /// <summary>
        /// TURI entry point. Without a transformation, the window runs from the hire date for three
        /// months less a day; with one, it runs from the transformation date for six months less a
        /// day. Only start dates in the first four months of the year fixed in the code qualify,
        /// for months from the fixed YYYYMM bound to the window's end. The incentive year is always
        /// 1, and DecontribuzioneSUD is always subtracted.
        /// </summary>
        internal void CalcoloIncentivoTURI(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino,
        int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito)
        {
            DateTime dataassunzione = rapporto.DataAssunzione;
            DateTime data6mesi = dataassunzione.AddMonths(3).AddDays(-1);
            if (FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI) == false)
            {
                dataassunzione = (DateTime)rapporto.DataTrasformazioneTI!;
                data6mesi = dataassunzione.AddMonths(6).AddDays(-1);
            }

            if (dataassunzione.Year != 2022 || dataassunzione.Month > 4)
                return;

            int annomesecorrente = annocorrente * 100 + mesecorrente;
            int annomseterminerapporto = data6mesi.Year * 100 + data6mesi.Month;
            if (annomesecorrente < 202207 || annomesecorrente > annomseterminerapporto)
                return;
            int annoregimecorrente = 1;
            int incentivogiornicalcolabili = 0;

            decimal contributi = FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane!.Value * cedolino.Piede.AliquotaRiduzioneL1902015!.Value / 100m, 2);
            contributi = contributi - FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);


            if (mesecorrente != dataassunzione.Month || (mesecorrente == dataassunzione.Month && dataassunzione.Day == 1))
            {
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year)
                    incentivogiornicalcolabili = data6mesi.Day;

                CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiinizio = 0;
                decimal contributifine = 0;
                if (annocorrente != dataassunzione.Year && (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) == false || cedolino.TipoCedolino.Tipo != "O"))
                {
                    incentivogiornicalcolabili = dataassunzione.Day - 1; //incentivo 1 mese
                    if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && data6mesi.Day < dataassunzione.Day)
                        incentivogiornicalcolabili = data6mesi.Day;
                    if (FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiinizio = contributi;
                    else
                        contributiinizio = FunzioniNumeriche.Arrotonda(contributi * incentivogiornicalcolabili / (decimal)cedolino.GiorniDetrazioni!.Value, 2);

                    CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente - 1, annomesecorrente, incentivogiornicalcolabili,
                   ref incentivocorrente, ref incentivocredito, contributiinizio);
                }


                incentivogiornicalcolabili = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataassunzione.Day + 1; //incentivo 2 mese
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    incentivogiornicalcolabili -= 1;
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && data6mesi.Day < dataassunzione.Day)
                    return;
                if (mesecorrente == data6mesi.Month && annocorrente == data6mesi.Year && !(data6mesi.Day < dataassunzione.Day))
                    incentivogiornicalcolabili = data6mesi.Day - dataassunzione.Day + 1;

                contributifine = contributi - contributiinizio;
                CalcolaIncentivoTURI(codiceincentivo, rapporto, cedolino, annoregimecorrente, annomesecorrente, incentivogiornicalcolabili,
                     ref incentivocorrente, ref incentivocredito, contributifine);
            }


        }
        /// <summary>
        /// TURI worker, like GI36 but with 671.66 a month or 21.66 a day; 10 days at full time give
        /// 216.60.
        /// </summary>
        void CalcolaIncentivoTURI(string codiceincentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese,
            ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            decimal castrino = 100M;
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                var incentivo = memlibreriadb.rapportilavoroincentivi.FirstOrDefault(x => (x.IdRapportoLavoro == rapporto.Id) && x.Anno == anno && x.AnnoMese == annomese && x.Codice == codiceincentivo);
                if (incentivo == null)
                    incentivo = new rapportilavoroincentivi() { IdRapportoLavoro = rapporto.Id, Anno = anno, AnnoMese = annomese, Codice = codiceincentivo };

                if (FunzioniNumeriche.IsNullOrZero(incentivo.Soglia))
                {
                    incentivo.Soglia = FunzioniNumeriche.Arrotonda(671.66M * cedolino.PercentualePartTime!.Value / 100M, 2);
                    if (giornimese != 0)
                    {
                        incentivo.Soglia = (2166M / 100) * giornimese * cedolino.PercentualePartTime! / castrino;
                        if (incentivo.Soglia > 671.66M)
                            incentivo.Soglia = 671.66M;
                    }
                }

                incentivo.ContributiPieni = FunzioniNumeriche.AggiungiValore(incentivo.ContributiPieni, contributi);
                var importocorrente = incentivo.ImportoCorrente;
                var contributipieni = incentivo.ContributiPieni;
                var soglia = incentivo.Soglia;
                if (contributipieni < soglia)
                    soglia = contributipieni;
                var incentivoaprezero = FunzioniNumeriche.ToDecimal(FunzioniNumeriche.SottraiValore(soglia, importocorrente));

                if (incentivoaprezero > 0)
                    incentivo.ImportoCorrente = FunzioniNumeriche.AggiungiValore(incentivo.ImportoCorrente, incentivoaprezero);
                if (incentivo.Id == 0)
                    memlibreriadb.rapportilavoroincentivi.Add(incentivo);
                GestioneDB.Salvadati(memlibreriadb);
                incentivocorrente = incentivocorrente + FunzioniNumeriche.ToDecimal(incentivo.ImportoCorrente);
            }
        }
        #endregion
        #region Sindacati
        internal ObservableCollection<Sindacati> GetSindacati()
        {
            ObservableCollection<Sindacati> sindacati = new ObservableCollection<Sindacati>();
            using (LibreriaDBContext memlibreriadb = new LibreriaDBContext())
            {
                foreach (var lsindacato in memlibreriadb.sindacati)
                {
                    Sindacati sindacato = new Sindacati();
                    GestioneDB.CopiaProprieta(lsindacato, sindacato);
                    sindacati.Add(sindacato);
                }
            }
            return sindacati;
        }
        #endregion

        #region Feste

        /// <summary>
        /// Returns the ImportoComplessivo of the relationship's accrual row for the given pay item,
        /// cast to int, which drops any decimals. It returns null when the payslip is not found or
        /// has no such accrual row.
        /// </summary>
        internal int? GetArretratiCig(int? idCedolini, int? idVoce)
        {
            int? importo = null;
            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapporto = from Tced in Db.cedolini
                               where Tced.Id == idCedolini
                               select new
                               {
                                   rapporto = Tced.rapportilavorovarianti.rapportilavoro,
                                   rateo = Tced.rapportilavorovarianti.rapportilavoro.rapportilavororatei.FirstOrDefault(x => x.VoceCedolino == idVoce)
                               };
                if (rapporto.Count() == 1 && rapporto.First().rateo != null)
                    importo = (int)rapporto.First().rateo.ImportoComplessivo;
            }

            return importo;
        }

        /// <summary>
        /// Builds model copies of the company's client payslips for one month, each carrying bridator
        /// taxes in ListaTributi; empty when nothing matches.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti> CaricaCedoliniCommittenti(int idazienda, int anno, int mese)
        {
            ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti> cedolinicommittenti =
                new ObservableCollection<CalcoliMensili.Model.Cedolinicommittenti>();

            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var query = from Tcom in Db.cedolinicommittenti
                            where Tcom.IdAziende == idazienda &&
                                  Tcom.Anno == anno &&
                                  Tcom.Mese == mese
                            select new
                            {
                                record = Tcom,
                                tributi = Tcom.tributicommittenti
                            };

                // materializzo prima di iterare
                var risultati = query.ToList();

                foreach (var riga in risultati)
                {
                    var obj = new CalcoliMensili.Model.Cedolinicommittenti();

                    // copia proprietà dalla testata
                    GestioneDB.CopiaProprieta<Libreria.Model.cedolinicommittenti, CalcoliMensili.Model.Cedolinicommittenti>(
                        riga.record, obj);

                    // tributi già presenti nella riga
                    foreach (var tributo in riga.tributi)
                    {
                        var objTributo = new CalcoliMensili.Model.Tributicommittenti();
                        GestioneDB.CopiaProprieta<Libreria.Model.tributicommittenti, CalcoliMensili.Model.Tributicommittenti>(
                            tributo, objTributo);

                        obj.ListaTributi.Add(objTributo);
                    }

                    cedolinicommittenti.Add(obj);
                }
            }

            return cedolinicommittenti;
        }



        /// <summary>
        /// Returns the relationship's rows for the code that carry non-zero arrears. Only
        /// relationship, code, YYYYMM and arrears are filled.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.Rapportilavoroincentivi> CercaIncentiviArretrati(int idrapporto, string codiceincentivo)
        {
            ObservableCollection<CalcoliMensili.Model.Rapportilavoroincentivi> Listarapportiincentivi = new ObservableCollection<Model.Rapportilavoroincentivi>();

            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapportiincentivilist = from Trli in Db.rapportilavoroincentivi
                                            where Trli.IdRapportoLavoro == idrapporto &&
                                                 Trli.Codice == codiceincentivo &&
                                                 Trli.ImportoArretrati != null &&
                                                 Trli.ImportoArretrati != 0
                                            select new CalcoliMensili.Model.Rapportilavoroincentivi()
                                            {
                                                IdRapportoLavoro = Trli.IdRapportoLavoro,
                                                Codice = Trli.Codice,
                                                AnnoMese = Trli.AnnoMese,
                                                ImportoArretrati = Trli.ImportoArretrati
                                            };

                Listarapportiincentivi = new ObservableCollection<Model.Rapportilavoroincentivi>(rapportiincentivilist.ToList());
            }

            return Listarapportiincentivi;
        }

        /// <summary>
        /// Starts from the hire date and moves back to DataAnzianita when that is earlier. A
        /// transformation date, when set, replaces both. First throws for an unknown relationship.
        /// </summary>
        internal DateTime PrendiDataGI36(int idrapporto) 
        {
            DateTime data = DateTime.MinValue;
            using (var Db = new LibreriaDBContext())
            {
                //dati testata
                var rapporto = Db.rapportilavoro.First(x => x.Id == idrapporto);
                data = rapporto.DataAssunzione;
                if (!rapporto.DataAnzianita.IsNullOrZero() && rapporto.DataAnzianita < data)
                {
                    data = rapporto.DataAnzianita.Value;
                }

                if (!rapporto.DataTrasformazioneTI.IsNullOrZero())
                    data = rapporto.DataTrasformazioneTI.Value;

            }

            return data;
        }

        internal DateTime PrendiDataAssunzione(int idrapporto)
        {
            DateTime data = DateTime.MinValue;

            using (var Db = new LibreriaDBContext())
            {
                var rapporto = Db.rapportilavoro.First(x => x.Id == idrapporto);

                // Default: usa la data di assunzione
                data = rapporto.DataAssunzione;

                // Se DataAnzianita è presente e più vecchia, usa quella
                if (!rapporto.DataAnzianita.IsNullOrZero() && rapporto.DataAnzianita < data)
                {
                    data = rapporto.DataAnzianita.Value;
                }
            }

            return data;
        }

        #endregion

                                        

        /// <summary>
        /// For each relationship of the company with RestituzioneDecontribuzioneSUD set and a hire
        /// before the fixed year end, collects the amount, the employee's December UNIEMENS row of
        /// that year with non-zero IncentivoImporto3, and the qualification and activity of the
        /// latest variant started by the year end.
        /// </summary>
        internal ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD> CaricaRestituzioneDecontribuzioneSUD(int idazienda)
        {
            ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD> DatiRestituzioneSUD = new ObservableCollection<CalcoliMensili.Model.DatiRestituzioneSUD>();
            DateTime fineanno = new DateTime(2020, 12, 31);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var Rapporti = from rapportilavoro in BRIRAFEN.rapportilavoro
                               join anagrafica in BRIRAFEN.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                               where rapportilavoro.IdAzienda == idazienda &&
                               rapportilavoro.RestituzioneDecontribuzioneSUD != null &&
                               rapportilavoro.DataAssunzione < fineanno
                               select new
                               {
                                   idrapporto = rapportilavoro.Id,
                                   uniemens = BRIRAFEN.uniemensdipendenti.FirstOrDefault(x => x.aziendeenti.IdAziende == idazienda &&
                                                                                           x.CodiceFiscale == anagrafica.CodiceFiscale &&
                                                                                           x.Anno == 2020 && x.Mese == 12 && x.IncentivoImporto3 != null && x.IncentivoImporto3 != 0),
                                   valore = rapportilavoro.RestituzioneDecontribuzioneSUD,

                                   varianti = rapportilavoro.rapportilavorovarianti.Where(variante => variante.Decorrenza <= fineanno)
                                                                                   .OrderByDescending(variante => variante.Decorrenza).Select(variante => new
                                                                                   {
                                                                                      variante = variante})
                               };

                foreach (var item in Rapporti)
                {
                    CalcoliMensili.Model.DatiRestituzioneSUD DatiRestituzioneSud = new CalcoliMensili.Model.DatiRestituzioneSUD();
                    DatiRestituzioneSud.IdRapporto = item.idrapporto;
                    DatiRestituzioneSud.Valore = item.valore.Value;
                    DatiRestituzioneSud.UniemensDicembre = new Uniemensdipendenti();
                    // The relationship needs at least one variant starting by the year end; First
                    // throws otherwise.
                    DatiRestituzioneSud.IdQualifica = item.varianti.First().variante.IdQualifica;
                    DatiRestituzioneSud.IdAttivita = item.varianti.First().variante.IdAziendeAttivita;
                    CopiaProprieta(item.uniemens, DatiRestituzioneSud.UniemensDicembre);
                    DatiRestituzioneSUD.Add(DatiRestituzioneSud);
                }
            }
            return DatiRestituzioneSUD;
        }

        /// <summary>
        /// Sums the employee contribution 1 of every type-A entity row on payslips of the variant
        /// whose competence month equals meseCompetenza, given as YYYYMM.
        /// </summary>
        internal decimal PrendiContributoInpdap(int idRapportoLavoroVarianti, int meseCompetenza)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = from Tenti in DNROC.cedolinienti
                            where
                                Tenti.Tipo == "A" &&
                                Tenti.cedolini.IdRapportoLavoroVarianti == idRapportoLavoroVarianti &&
                                Tenti.cedolini.cedolinitipi.MeseCompetenza == meseCompetenza
                            select new
                            {
                                importo = Tenti.ContributoDipendente1
                            };

                foreach (var item in lista)
                {
                    result += Libreria.FunzioniNumeriche.ToDecimal(item.importo);
                }

            }

            return result;
        }

        /// <summary>
        /// Returns null when the relationship or bridator registry record is missing.
        /// </summary>
        public string getDipendentebyidrapporto(int idrapporto)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                return (from rapportilavoro in DNROC.rapportilavoro
                        join anagrafica in DNROC.anagrafica on rapportilavoro.IdAnagrafica equals anagrafica.Id
                        where rapportilavoro.Id == idrapporto
                        select anagrafica.RagionprineVane).FirstOrDefault();
            }
        }

        /// <summary>
        /// Table-driven incentive: duration, thresholds, percentages and switches come from the
        /// Incentiviinps row. It prepares the contributions, applies the overall or monthly cap,
        /// then splits an anniversary month the same way the dedicated calculators do.
        /// </summary>
        internal void CalcoloIncentivo(Incentiviinps incentivo, Rapportilavoro rapporto, Cedolini cedolino, int annocorrente, int mesecorrente, ref decimal incentivocorrente, ref decimal incentivocredito, string qualifica3)
        {
            string codiceincentivo = incentivo.Codice;

            DateTime dataInizio = rapporto.DataAssunzione;
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(rapporto.DataTrasformazioneTI))
                dataInizio = rapporto.DataTrasformazioneTI.Value;

            string decorrenza = string.Empty;
            string scadenza = string.Empty;
            if (rapporto.IncentivoTipo == incentivo.Codice)
            {
                // The matching slot's start and expiry are month-and-year numbers printed as six
                // digits, month first. 61234 becomes 061234, which the step below turns into
                // 123406 as YYYYMM.
                decorrenza = cedolino.Rapporto.IncentivoDecorrenza.Value.ToString("000000");
                scadenza = cedolino.Rapporto.IncentivoScadenza.Value.ToString("000000");
            }
            else if (rapporto.IncentivoTipo2 == incentivo.Codice)
            {
                decorrenza = cedolino.Rapporto.IncentivoDecorrenza2.Value.ToString("000000");
                scadenza = cedolino.Rapporto.IncentivoScadenza2.Value.ToString("000000");
            }

            // Months after this YYYYMM are not booked.
            int annomeseScadenza = Convert.ToInt32(scadenza.Substring(2, 4) + scadenza.Substring(0, 2));

            DateTime dataFine = DateTime.MinValue;
            int durata = Libreria.FunzioniNumeriche.ToInt(incentivo.Durata);
            if (qualifica3 != "I" && !Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.DurataTD))
                durata = Libreria.FunzioniNumeriche.ToInt(incentivo.DurataTD);
            if (durata != 0)
                dataFine = dataInizio.AddMonths(durata).AddDays(-1);

            int annomese = annocorrente * 100 + mesecorrente;
            if (annomese > annomeseScadenza)
                return;

            int anno = annocorrente - dataInizio.Year + 1;
            if (mesecorrente < dataInizio.Month)
                anno--;

            int giorni = 0;
            decimal contributi = 0;

            if (Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.PercentualeImponibilprineVane))
            {
                decimal percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeCtrDatore);
                if (qualifica3 != "I" && !Libreria.FunzioniNumeriche.IsNullOrZero(incentivo.PercentualeCtrDatoreTD))
                    percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeCtrDatoreTD);

                // With no social-taxable percentage, the base is ImponibilprineVane times
                // AliquotaRiduzioneL1902015 percent, then times the employer percentage. Example:
                // 2000 * 30 / 100 * 50 / 100 = 300.00.
                contributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.AliquotaRiduzioneL1902015) / 100 * percentuale / 100, 2);
            }
            else
            {
                decimal percentuale = Libreria.FunzioniNumeriche.ToDecimal(incentivo.PercentualeImponibilprineVane);
                contributi = Libreria.FunzioniNumeriche.Arrotonda(cedolino.Piede.ImponibilprineVane.Value * percentuale / 100, 2);
            }

            if (incentivo.swSottrazioneDSUD.GetValueOrDefault())
                contributi -= Libreria.FunzioniNumeriche.ToDecimal(cedolino.Piede.DecontribuzioneSUD);

            if (incentivo.swControlloMassimale.GetValueOrDefault())
            {
                decimal massimale = 0;
                if (rapporto.IncentivoTipo == incentivo.Codice)
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);

                if (massimale != 0)
                {
                    // For the overall cap, only months strictly before annomese count as used, so
                    // rerunning the current month does not reduce bridator own allowance.
                    decimal residuo = massimale - GetutilizzoIncentivo(rapporto.Id, annomese, codiceincentivo);
                    if (residuo < 0)
                        residuo = 0;
                    if (contributi > residuo)
                        contributi = residuo;
                }
            }
            else if (incentivo.swControlloMassimaleMese.GetValueOrDefault())
            {
                decimal massimale = 0;
                if (rapporto.IncentivoTipo == incentivo.Codice)
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                else
                    massimale = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);

                if (massimale != 0)
                {
                    decimal residuo = massimale - GetutilizzoIncentivoMese(rapporto.Id, annomese, codiceincentivo);
                    if (residuo < 0)
                        residuo = 0;
                    if (contributi > residuo)
                        contributi = residuo;
                }
            }

            // The cap is applied before the split, so in an anniversary month the two parts share
            // the capped total.
            if (mesecorrente != dataInizio.Month || (mesecorrente == dataInizio.Month && dataInizio.Day == 1))
            {
                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year)
                    giorni = dataFine.Day;

                CalcolaIncentivo(incentivo, rapporto, cedolino, anno, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributi);
            }
            else
            {
                decimal contributiPrecedenti = 0;

                if (annocorrente != dataInizio.Year &&
                    (!Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni) || cedolino.TipoCedolino.Tipo != "O"))
                {
                    // Days before the start day in bridator anniversary month still belong to the
                    // previous incentive year. They are booked under anno - 1, and contributions
                    // are split in proportion to GiorniDetrazioni. Example: start day 10,
                    // GiorniDetrazioni 26, contributi 260 gives giorni 9 and a previous share of
                    // 90.00.
                    giorni = dataInizio.Day - 1;
                    if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year && dataFine.Day < dataInizio.Day)
                        giorni = dataFine.Day;

                    if (Libreria.FunzioniNumeriche.IsNullOrZero(cedolino.GiorniDetrazioni))
                        contributiPrecedenti = contributi;
                    else
                        contributiPrecedenti = Libreria.FunzioniNumeriche.Arrotonda(contributi * giorni / cedolino.GiorniDetrazioni.Value, 2);

                    CalcolaIncentivo(incentivo, rapporto, cedolino, anno - 1, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributiPrecedenti);
                }

                // The current-year part runs from the start day to the end of the month, one day
                // less in a 29-day month, or to the window's end when it ends this month. A window
                // ending before the start day books nothing more.
                giorni = DateTime.DaysInMonth(annocorrente, mesecorrente) - dataInizio.Day + 1;
                if (DateTime.DaysInMonth(annocorrente, mesecorrente) == 29)
                    giorni--;

                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year && dataFine.Day < dataInizio.Day)
                    return;

                if (mesecorrente == dataFine.Month && annocorrente == dataFine.Year)
                    giorni = dataFine.Day - dataInizio.Day + 1;

                decimal contributiCorrenti = contributi - contributiPrecedenti;
                CalcolaIncentivo(incentivo, rapporto, cedolino, anno, annomese, giorni, ref incentivocorrente, ref incentivocredito, contributiCorrenti);
            }
        }

        /// <summary>
        /// Sums the current amounts and arrears over every row of the code before the given YYYYMM,
        /// across all incentive years.
        /// </summary>
        private decimal GetutilizzoIncentivo(int idrapporto, int annomese, string codiceincentivo)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.rapportilavoroincentivi.Where(Tinc =>
                    Tinc.IdRapportoLavoro == idrapporto &&
                    Tinc.AnnoMese < annomese &&
                    Tinc.Codice == codiceincentivo);

                result = Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoCorrente)) +
                         Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoArretrati));
            }

            return result;
        }

        /// <summary>
        /// Same sum, over the rows of exactly this YYYYMM.
        /// </summary>
        private decimal GetutilizzoIncentivoMese(int idrapporto, int annomese, string codiceincentivo)
        {
            decimal result = 0;
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.rapportilavoroincentivi.Where(Tinc =>
                    Tinc.IdRapportoLavoro == idrapporto &&
                    Tinc.AnnoMese == annomese &&
                    Tinc.Codice == codiceincentivo);

                result = Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoCorrente)) +
                         Libreria.FunzioniNumeriche.ToDecimal(lista.Sum(z => z.ImportoArretrati));
            }

            return result;
        }

        /// <summary>
        /// Table-driven worker. Soglia is SogliaMese scaled by part time, or SogliaGG per day
        /// scaled the same way and capped at the unscaled SogliaMese. With SogliaMese 500 at 50
        /// percent, Soglia is 250.00.
        /// </summary>
        private void CalcolaIncentivo(Incentiviinps incentivo, Rapportilavoro rapporto, Cedolini cedolino, int anno, int annomese, int giornimese, ref decimal incentivocorrente, ref decimal incentivocredito, decimal contributi)
        {
            string codiceincentivo = incentivo.Codice;

            using (var DNROC = new LibreriaDBContext())
            {
                var ri = DNROC.rapportilavoroincentivi.FirstOrDefault(x =>
                    x.IdRapportoLavoro == rapporto.Id &&
                    x.Anno == anno &&
                    x.AnnoMese == annomese &&
                    x.Codice == codiceincentivo);

                if (ri == null)
                {
                    ri = new rapportilavoroincentivi
                    {
                        IdRapportoLavoro = rapporto.Id,
                        Anno = anno,
                        AnnoMese = annomese,
                        Codice = codiceincentivo
                    };
                }

                if (Libreria.FunzioniNumeriche.IsNullOrZero(ri.Soglia))
                {
                    ri.Soglia = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese) * cedolino.PercentualePartTime.Value / 100, 2);

                    if (giornimese != 0)
                    {
                        ri.Soglia = Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaGG) * giornimese * cedolino.PercentualePartTime / 100;
                        if (ri.Soglia > Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese))
                            ri.Soglia = Libreria.FunzioniNumeriche.ToDecimal(incentivo.SogliaMese);
                    }
                }

                ri.ContributiPieni = Libreria.FunzioniNumeriche.AggiungiValore(ri.ContributiPieni, contributi);

                decimal? importoCorrente = ri.ImportoCorrente;
                decimal? contributiPieni = ri.ContributiPieni;
                decimal? massimo = null;

                // The amount due is the lower of the threshold and the accumulated contributions,
                // or the contributions alone when there is no threshold, less what the row already
                // holds.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ri.Soglia))
                {
                    massimo = ri.Soglia;
                    if (contributiPieni < massimo)
                        massimo = contributiPieni;
                }
                else
                {
                    massimo = contributiPieni;
                }

                // With swSottrazioneGECO set, the GECO, GAPP and GALT amounts of the same
                // incentive year and month also count as used.
                if (incentivo.swSottrazioneGECO.GetValueOrDefault())
                {
                    var altriIncentivi = DNROC.rapportilavoroincentivi.Where(x =>
                        x.IdRapportoLavoro == rapporto.Id &&
                        x.Anno == anno &&
                        x.AnnoMese == annomese &&
                        (x.Codice == "GECO" || x.Codice == "GAPP" || x.Codice == "GALT"));

                    importoCorrente = Libreria.FunzioniNumeriche.AggiungiValore(importoCorrente, altriIncentivi.Sum(x => x.ImportoCorrente));
                }

                decimal spettante = Libreria.FunzioniNumeriche.ToDecimal(Libreria.FunzioniNumeriche.SottraiValore(massimo, importoCorrente));

                // swDodicesimo caps the amount at a twelfth of the slot's yearly amount, so 250
                // due with 1200 a year gives 100. Otherwise, RDCP books the slot's whole amount,
                // regardless of threshold and contributions.
                if (incentivo.swDodicesimo.GetValueOrDefault())
                {
                    decimal dodicesimo = 0;
                    if (rapporto.IncentivoTipo == incentivo.Codice)
                        dodicesimo = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto) / 12, 2);
                    else
                        dodicesimo = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2) / 12, 2);

                    if (spettante > dodicesimo)
                        spettante = dodicesimo;
                }
                else if (incentivo.Codice == "RDCP")
                {
                    if (rapporto.IncentivoTipo == incentivo.Codice)
                        spettante = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto);
                    else
                        spettante = Libreria.FunzioniNumeriche.ToDecimal(rapporto.IncentivoImporto2);
                }

                // Only a positive amount is added. The ref total still receives the row's whole
                // stored amount, and incentivocredito is left unchanged.
                if (spettante > 0)
                    ri.ImportoCorrente = Libreria.FunzioniNumeriche.AggiungiValore(ri.ImportoCorrente, spettante);

                if (ri.Id == 0)
                    DNROC.rapportilavoroincentivi.Add(ri);

                Libreria.GestioneDB.Salvadati(DNROC);

                incentivocorrente += Libreria.FunzioniNumeriche.ToDecimal(ri.ImportoCorrente);
            }
        }

        /// <summary>
        /// Returns the tax codes of the person's children (Tipo F) born by the end of the month,
        /// youngest first, joined with a pipe, for example A|B|C. Three codes are taken, or two for
        /// ELA2, and the list must hold at least that many, or the index throws.
        /// </summary>
        internal string GetCodiciFiscali(int idanagrafica, int anno, int mese, string codiceDm)
        {
            DateTime datafinemese = new DateTime(anno, mese, 1).AddMonths(1).AddDays(-1);
            string result = string.Empty;

            int numeroFigli = 3;
            if (codiceDm == "ELA2")
                numeroFigli = 2;

            using (var DNROC = new LibreriaDBContext())
            {
                var codici = (from Tfam in DNROC.anagraficafamiliari
                              where
                                  Tfam.IdAnagrafica == idanagrafica &&
                                  Tfam.Tipo == "F" &&
                                  Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita != null &&
                                  Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita <= datafinemese
                              orderby Tfam.anagrafica_IdAnagraficaFamiliare.DataNascita descending
                              select Tfam.anagrafica_IdAnagraficaFamiliare.CodiceFiscale).ToList();

                for (int i = 0; i < numeroFigli; i++)
                {
                    if (result != string.Empty)
                        result += "|";
                    result += codici[i];
                }
            }

            return result;
        }

        /// <summary>
        /// Sets Imponibile on the given tag row and saves; an unknown id does nothing.
        /// </summary>
        internal void CorreggiImponibileM900(int id, int imposol)
        {

            using (var DNROC = new LibreriaDBContext())
            {

                var ut = DNROC.uniemenstag.FirstOrDefault(x => x.Id == id);

                if (ut != null)
                {
                    ut.Imponibile = imposol;
                    DNROC.SaveChanges();
                }

            }
        }

        /// <summary>
        /// Stores the capacity in the footer row's DecontribuzioneSUD and saves; First throws when
        /// that row does not exist.
        /// </summary>
        internal void AggiornaDecontribuzioneIncapiente(int idcedolinipiede, decimal capienza)
        {

            using (var DNROC = new LibreriaDBContext())
            {

                var uc = DNROC.cedolinipiede.First(x => x.Id == idcedolinipiede);
                uc.DecontribuzioneSUD = capienza;

                DNROC.SaveChanges();

            }

        }
    }
}
