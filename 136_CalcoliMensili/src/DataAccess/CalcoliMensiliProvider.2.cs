using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        /// <summary>
        /// Deletes one company's monthly output for one month so it can be recalculated. Child rows
        /// always go before the rows they point to, so each parent delete finds no dependents left.
        /// The raw SQL statements take effect one by one as they run, but the EF removals of
        /// offsets are only written at the final save.
        /// </summary>
        internal void Cancella(int idazienda, int mese, int anno)
        {
            using (LibreriaDBContext dbContext = new())
            {
                List<int> listaAziendeEnti = new();
                string sQL = string.Format("select id from aziendeenti where idaziende=@idazienda");
                using (var cmd = dbContext.Database.GetDbConnection())
                {
                    cmd.Open();
                    using (var command = cmd.CreateCommand())
                    {
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", SqlDbType.Int) { Value = idazienda });
                        // The timeout is set once and applies to every later statement run through
                        // this reused command.
                        command.CommandTimeout = 300;
                        var reader = command.ExecuteReader();
                        while (reader.Read())
                        {
                            listaAziendeEnti.Add((int)reader["Id"]);
                        }
                        reader.Close();
                        // The command object is reused for every statement. Parameters are cleared
                        // so @idazienda is not sent again next to the loop's own parameters.
                        command.Parameters.Clear();
                        foreach (int idaziendeenti in listaAziendeEnti)
                        {
                            // Reopens the connection if it was closed, because every statement
                            // below runs on this same connection.
                            if (cmd.State == ConnectionState.Closed)
                                cmd.Open();
                            // This WHERE is appended to every delete in the loop. Bridator columns
                            // belong to the parent table that each statement names or joins:
                            // uniemensazienda, uniemensdipendenti or uniemenspaposizione.
                            string sQLWhere = "WHERE idaziendeenti = @idaziendeenti and anno = @anno and mese = @mese";
                            // The company-level children (tag, CIG, unions) are deleted before
                            // uniemensazienda itself.
                            sQL = string.Format($"DELETE uniemenstag FROM uniemenstag inner join uniemensazienda on uniemenstag.iduniemensazienda = uniemensazienda.id ");
                            command.CommandText = sQL + sQLWhere;
                            // Named parameters are added once per entity and then shared by all
                            // the statements of this iteration, since each one uses the same
                            // WHERE.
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
                            // The previous-month chain is cleared deepest first: day details, then
                            // days, then weeks, then the previous-month rows. The
                            // uniemensdipendenti filter is reached through uniemensmeseprec.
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
                            sQL = string.Format($"DELETE uniemenssettimane FROM uniemenssettimane inner join uniemensdipendenti on uniemenssettimane.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            sQL = string.Format($"DELETE uniemensvariazioni FROM uniemensvariazioni inner join uniemensdipendenti on uniemensvariazioni.iduniemensdipendenti = uniemensdipendenti.id ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // This is a second pass for days and day details that hang directly
                            // off uniemensdipendenti rather than off a previous-month row. Both
                            // paths must be emptied before the employee rows go.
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
                            // Employee rows go last, after every table joined to them above has
                            // been emptied.
                            sQL = string.Format($"DELETE FROM uniemensdipendenti ");
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // The public-body chain is four levels deep. It is deleted from the
                            // retribution events up to the position rows.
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
                            // The position rows are deleted after their employees and
                            // retributions.
                            sQL = $"DELETE FROM uniemenspaposizione ";
                            command.CommandText = sQL + sQLWhere;
                            command.ExecuteNonQuery();
                            // Cleared at the end of each iteration so the next one can add the
                            // same parameter names again.
                            command.Parameters.Clear();
                        }
                        // Collaborator returns are keyed by company directly, not by entity, so
                        // this runs once outside the loop.
                        sQL = string.Format($"DELETE FROM uniemenscollaboratori WHERE idazienda = @idazienda and anno = @anno and mese = @mese");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();
                        // Unlocked forms are those with swBlocco null or different from 1. Locked
                        // forms and their offsets are kept. Offsets go first so the forms below
                        // have no dependents.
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
                        // The company's tax items are read through the EF context. Their offsets
                        // are removed through change tracking, not raw SQL.
                        var azidacanc = dbContext.aziende.FirstOrDefault(x => x.Id == idazienda);
                        foreach (var d in azidacanc.tributi.Where(x => x.Mese == mese && x.Anno == anno))
                        {
                            // The while loop re-reads the collection each time. It ends only
                            // because a removed offset no longer turns up among d.tributiutilizzo.
                            // If removal stopped taking it out of the navigation, this would never
                            // finish.
                            while (d.tributiutilizzo.Where(p => p.Provenienza == "AF").FirstOrDefault() != null)
                            {
                                var tributiutilizzo = d.tributiutilizzo.Where(p => p.Provenienza == "AF").FirstOrDefault();
                                // An offset that came from an earlier one is passed to
                                // CancellaUtilizzoPrecedente before it is removed itself.
                                if (tributiutilizzo.IdUtilizzoProvenienza.HasValue)
                                    CancellaUtilizzoPrecedente(tributiutilizzo);
                                dbContext.Remove(tributiutilizzo);
                            }
                        }
                        // CI offsets are cleared in a separate pass after all AF offsets of the
                        // month.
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

                        // The EF work above shares this connection, so it is reopened if it was
                        // left closed before raw SQL resumes.
                        if (cmd.State == ConnectionState.Closed)
                            cmd.Open();
                        // Only tax items with Provenienza 'P' and no remaining offset are deleted.
                        // Type IN items are included only when periododa starts with 70. This runs
                        // after the offsets above have been removed.
                        sQL = string.Format($"delete FROM tributi WHERE not EXISTS(SELECT t.id FROM tributiutilizzo as t join tributiutilizzo on t.idtributi = tributi.id) and idazienda= @idazienda and anno = @anno and mese = @mese and tributi.Provenienza = 'P' and (tributi.tipo <> 'IN' or (tributi.tipo = 'IN' and tributi.periododa like '70%'))");
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        // ToList reads all activities before any command runs. The reader is then
                        // closed before the same connection executes the deletes.
                        foreach (var aziendeattivita in dbContext.aziendeattivita.Where(aziendeattivita => aziendeattivita.IdAziende == azidacanc.Id).ToList())
                        {
                            if (cmd.State == ConnectionState.Closed)
                                cmd.Open();
                            sQL = "DELETE prospetticontabilidettaglio FROM prospetticontabilidettaglio ";
                            sQL += " inner join prospetticontabili on prospetticontabilidettaglio.idprospetticontabili = prospetticontabili.id ";
                            // The activity, year and month filter sits in the inner join's ON
                            // clause. For an inner join this restricts the deleted details exactly
                            // as a WHERE clause would.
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

                        // Reopens the connection if needed before the remaining raw deletes.
                        if (cmd.State == ConnectionState.Closed)
                            cmd.Open();
                        sQL = "DELETE uniemensenpalsdettaglio FROM uniemensenpalsdettaglio ";
                        sQL += " inner join uniemensenpals on uniemensenpalsdettaglio.idtestata = uniemensenpals.id ";
                        // As above, the filter is in the ON clause, so only details of this
                        // company's headers for the month are deleted.
                        sQL += " and uniemensenpals.idazienda= @idazienda and uniemensenpals.anno = @anno and uniemensenpals.mese = @mese";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        // The headers go after their details are deleted.
                        sQL = "DELETE FROM uniemensenpals where uniemensenpals.idazienda= @idazienda and uniemensenpals.anno = @anno and uniemensenpals.mese = @mese";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@anno", anno));
                        command.Parameters.Add(new SqlParameter("@mese", mese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();


                        // Incentive rows are keyed by a combined year-month. For example, 2024 and
                        // 3 give 2024*100+3 = 202403. This relies on mese being 1 to 12.
                        var annomese = anno * 100 + mese;
                        sQL = "DELETE rapportilavoroincentivi FROM rapportilavoroincentivi ";
                        sQL += " inner join rapportilavoro on rapportilavoroincentivi.idrapportolavoro = rapportilavoro.id ";
                        sQL += " where rapportilavoro.idazienda= @idazienda and rapportilavoroincentivi.annomese = @annomese ";
                        command.CommandText = sQL;
                        command.Parameters.Add(new SqlParameter("@idazienda", idazienda));
                        command.Parameters.Add(new SqlParameter("@annomese", annomese));
                        command.ExecuteNonQuery();
                        command.Parameters.Clear();

                        // Contractor tax rows are deleted before the payslips they reference.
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


                        // Writes the EF offset removals. The raw deletes above have already
                        // executed by this point and stay in place even if this save fails.
                        GestioneDB.Salvadati(dbContext);
                    }
                }
            }
        }
    }
}
