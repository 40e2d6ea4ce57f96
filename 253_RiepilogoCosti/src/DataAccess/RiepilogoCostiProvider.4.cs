/*
 * Gathers totals per code for one company over three fixed periods and lays them out as a
 * three-column table of TemporaryFramework rows. Each period runs its own SQL query, a union of
 * three parts: summed company-level tag amounts for one set of codes, summed employee
 * additional-info amounts for another set, and the slot-three current plus arrears where that
 * slot's code is ACAS. The queries run in order on separate connections. Their rows fill
 * Causale1/Importo1, then Causale2/Importo2, then Causale3/Importo3, matched by row position and
 * not by code.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using RiepilogoCosti.Model;
using Libreria;
using System.Data.SqlClient;
using LibreriaPaghe;

namespace RiepilogoCosti.DataAccess
{
    public partial class RiepilogoCostiProvider
    {

        
        public ObservableCollection<RiepilogoCosti.Model.TemporaryFramework> CaricaAiuti(int idazienda)
        {
            var recordLista = new ObservableCollection<RiepilogoCosti.Model.TemporaryFramework>();

            // First period. Tag and declaration rows are filtered on numeric year and month
            // columns, while additional-info rows compare AnnoMese as text, which orders correctly
            // only with a zero-padded year-month form. The ACAS part aggregates without GROUP BY,
            // so it yields one row even when nothing matches, and isnull turns its empty sums into
            // 0.
            string query = string.Format(@"select uniemenstag.Causale, Sum(uniemenstag.Importo) as Importo from uniemenstag
inner join uniemensazienda on uniemensazienda.Id = uniemenstag.IdUniemensazienda
inner join aziendeenti on aziendeenti.Id = uniemensazienda.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and ((uniemensazienda.Anno = 2020 and uniemensazienda.Mese >= 3) or (uniemensazienda.Anno = 2021 and uniemensazienda.Mese <= 1))  and (uniemenstag.Causale = 'L903' or uniemenstag.Causale = 'L904' or uniemenstag.Causale = 'L906' or uniemenstag.Causale = 'L553')
group by uniemenstag.Causale
union
select uniemensinfoagg.CodiceCausale as Causale, Sum(uniemensinfoagg.Importo) as Importo from uniemensinfoagg
inner join uniemensdipendenti on uniemensdipendenti.Id = uniemensinfoagg.IdUniemensDipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensinfoagg.AnnoMese >= '2020-03' and uniemensinfoagg.AnnoMese <= '2021-01' and (uniemensinfoagg.CodiceCausale = 'DESU' or uniemensinfoagg.CodiceCausale = 'INDO' or uniemensinfoagg.CodiceCausale = 'GI36' or uniemensinfoagg.CodiceCausale = 'GI48')
group by uniemensinfoagg.CodiceCausale
union
select 'ACAS' as Causale, (isnull(Sum(uniemensdipendenti.IncentivoImporto3),0) + isnull(Sum(uniemensdipendenti.IncentivoArretrati3),0)) as Importo from uniemensdipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and ((uniemensdipendenti.Anno = 2020 and uniemensdipendenti.Mese >= 3) or (uniemensdipendenti.Anno = 2021 and uniemensdipendenti.Mese <= 1))
and uniemensdipendenti.IncentivoTipo3 = 'ACAS'");

            // The connection string comes from InfoGlobali.StringaConnessioneDB. Connection and
            // command are disposed at the end of each block.
            using (SqlConnection connection = new SqlConnection(InfoGlobali.StringaConnessioneDB()))
            {
                connection.Open();
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    // The one @azienda parameter serves every place the name appears in the three
                    // union parts. Each query may run for up to 300 seconds.
                    command.Parameters.Add(new SqlParameter("@azienda", idazienda));
                    command.CommandTimeout = 300;
                    var reader = command.ExecuteReader();
                    // riga counts the rows read so far and serves as a 1-based position into
                    // recordLista.
                    int riga = 0;
                    while (reader.Read())
                    {
                        string causale = reader["Causale"].ToString();
                        decimal importo = Convert.ToDecimal(reader["Importo"]);
                        riga += 1;
                        TemporaryFramework rTemporaryFramework;
                        // Before the first query the list is empty, so each row adds an item. For
                        // example, four rows give four items with only Causale1 and Importo1 set.
                        if (recordLista.Count() < riga)
                        {
                            rTemporaryFramework = new TemporaryFramework();
                            recordLista.Add(rTemporaryFramework);
                        }
                        else rTemporaryFramework = recordLista[riga-1];
                        rTemporaryFramework.Causale1 = causale;
                        rTemporaryFramework.Importo1 = importo;
                    }
                    reader.Close();
                    command.Parameters.Clear();
                }
            }

            // Second period. It repeats the same three parts with a later window, so codes or the
            // ACAS rule changed in one query must be changed in all three.
            query = string.Format(@"select uniemenstag.Causale, Sum(uniemenstag.Importo) as Importo from uniemenstag
inner join uniemensazienda on uniemensazienda.Id = uniemenstag.IdUniemensazienda
inner join aziendeenti on aziendeenti.Id = uniemensazienda.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensazienda.Anno = 2021 and uniemensazienda.Mese >= 2  and (uniemenstag.Causale = 'L903' or uniemenstag.Causale = 'L904' or uniemenstag.Causale = 'L906' or uniemenstag.Causale = 'L553')
group by uniemenstag.Causale
union
select uniemensinfoagg.CodiceCausale as Causale, Sum(uniemensinfoagg.Importo) as Importo from uniemensinfoagg
inner join uniemensdipendenti on uniemensdipendenti.Id = uniemensinfoagg.IdUniemensDipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensinfoagg.AnnoMese >= '2021-02' and uniemensinfoagg.AnnoMese <= '2021-12' and (uniemensinfoagg.CodiceCausale = 'DESU' or uniemensinfoagg.CodiceCausale = 'INDO' or uniemensinfoagg.CodiceCausale = 'GI36' or uniemensinfoagg.CodiceCausale = 'GI48')
group by uniemensinfoagg.CodiceCausale
union
select 'ACAS' as Causale, (isnull(Sum(uniemensdipendenti.IncentivoImporto3),0) + isnull(Sum(uniemensdipendenti.IncentivoArretrati3),0)) as Importo from uniemensdipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensdipendenti.Anno = 2021 and uniemensdipendenti.Mese >= 2 and uniemensdipendenti.IncentivoTipo3 = 'ACAS'");

            using (SqlConnection connection = new SqlConnection(InfoGlobali.StringaConnessioneDB()))
            {
                connection.Open();
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.Add(new SqlParameter("@azienda", idazienda));
                    command.CommandTimeout = 300;
                    var reader = command.ExecuteReader();
                    int riga = 0;
                    while (reader.Read())
                    {
                        string causale = reader["Causale"].ToString();
                        decimal importo = Convert.ToDecimal(reader["Importo"]);
                        riga += 1;
                        TemporaryFramework rTemporaryFramework;
                        // Rows are matched to items by position only. If the first query gave four
                        // rows and this one gives six, items 1 to 4 get Causale2/Importo2, and
                        // items 5 and 6 are new with only the second pair set.
                        if (recordLista.Count() < riga)
                        {
                            rTemporaryFramework = new TemporaryFramework();
                            recordLista.Add(rTemporaryFramework);
                        }
                        else rTemporaryFramework = recordLista[riga-1];
                        // Row i of this query sits beside row i of the first query whatever their
                        // codes, so one table line need not pair equal codes.
                        rTemporaryFramework.Causale2 = causale;
                        rTemporaryFramework.Importo2 = importo;
                    }
                    reader.Close();
                    command.Parameters.Clear();
                }
            }

            // Third period. Tag and declaration rows are limited to the stated year with month up
            // to 6, and additional-info rows to the matching AnnoMese range.
            query = string.Format(@"select uniemenstag.Causale, Sum(uniemenstag.Importo) as Importo from uniemenstag
inner join uniemensazienda on uniemensazienda.Id = uniemenstag.IdUniemensazienda
inner join aziendeenti on aziendeenti.Id = uniemensazienda.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensazienda.Anno = 2022 and uniemensazienda.Mese <= 6 and (uniemenstag.Causale = 'L903' or uniemenstag.Causale = 'L904' or uniemenstag.Causale = 'L906' or uniemenstag.Causale = 'L553')
group by uniemenstag.Causale
union
select uniemensinfoagg.CodiceCausale as Causale, Sum(uniemensinfoagg.Importo) as Importo from uniemensinfoagg
inner join uniemensdipendenti on uniemensdipendenti.Id = uniemensinfoagg.IdUniemensDipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensinfoagg.AnnoMese >= '2022-01' and uniemensinfoagg.AnnoMese <= '2022-06' and (uniemensinfoagg.CodiceCausale = 'DESU' or uniemensinfoagg.CodiceCausale = 'INDO' or uniemensinfoagg.CodiceCausale = 'GI36' or uniemensinfoagg.CodiceCausale = 'GI48')
group by uniemensinfoagg.CodiceCausale
union
select 'ACAS' as Causale, (isnull(Sum(uniemensdipendenti.IncentivoImporto3),0) + isnull(Sum(uniemensdipendenti.IncentivoArretrati3),0)) as Importo from uniemensdipendenti
inner join aziendeenti on aziendeenti.Id = uniemensdipendenti.IdAziendeEnti
inner join aziende on aziende.Id = aziendeenti.IdAziende
where aziende.Id = @azienda and uniemensdipendenti.Anno = 2022 and uniemensdipendenti.Mese <= 6
and uniemensdipendenti.IncentivoTipo3 = 'ACAS'");

            using (SqlConnection connection = new SqlConnection(InfoGlobali.StringaConnessioneDB()))
            {
                connection.Open();
                using (SqlCommand command = new SqlCommand(query, connection))
                {
                    command.Parameters.Add(new SqlParameter("@azienda", idazienda));
                    command.CommandTimeout = 300;
                    var reader = command.ExecuteReader();
                    int riga = 0;
                    while (reader.Read())
                    {
                        string causale = reader["Causale"].ToString();
                        decimal importo = Convert.ToDecimal(reader["Importo"]);
                        riga += 1;
                        TemporaryFramework rTemporaryFramework;
                        // Same positional fill for the third column. The list ends as long as the
                        // largest row count of the three queries.
                        if (recordLista.Count() < riga)
                        {
                            rTemporaryFramework = new TemporaryFramework();
                            recordLista.Add(rTemporaryFramework);
                        }
                        else rTemporaryFramework = recordLista[riga-1];
                        rTemporaryFramework.Causale3 = causale;
                        rTemporaryFramework.Importo3 = importo;
                    }
                    reader.Close();
                    command.Parameters.Clear();
                }
            }

            // Items are returned in the order the rows were read, with no further sorting.
            return recordLista;
        }

    }
}
