using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Serv_DefBase;

namespace Bridator.Framework.Base.Acda_Accesso
{
    /// <summary>
    /// Reads the rows of a typed data set from its database (the NomeDatabase of its table).
    /// </summary>
    public static class AcdaGenerico
    {
        internal static string Database(DataTable dt)
        {
            return (dt as DataTableBase)?.NomeDatabase ?? "";
        }

        /// <summary>
        /// The table as the statements name it: [schema].[name], or [name] with no schema.
        /// </summary>
        internal static string NomeTabella(DataTable dt)
        {
            string strSchema = (dt as DataTableBase)?.Schema ?? "";
            return (strSchema == "" ? "" : "[" + strSchema + "].") + "[" + dt.TableName + "]";
        }

        /// <summary>
        /// Fills ds's table strTableName with the rows that meet the conditions; ds is returned.
        /// </summary>
        public static DataSetBase FindBy(DataSetBase ds, string strTableName, Conditions objConditions)
        {
            DataTable dt = ds.Tables[strTableName];
            using (var cn = ConnessioneDB.Apri(Database(dt)))
            using (var cmd = new SqlCommand { Connection = cn })
            {
                string strWhere = objConditions == null ? "" : objConditions.CreaWhere(cmd);
                cmd.CommandText = "SELECT * FROM " + NomeTabella(dt) + (strWhere.Length > 0 ? " WHERE " + strWhere : "");
                using (var da = new SqlDataAdapter(cmd)) da.Fill(dt);
            }
            return ds;
        }

        /// <summary>
        /// Only the table named: the same read as FindBy.
        /// </summary>
        public static DataSetBase FindBySingola(DataSetBase ds, string strTableName, Conditions objConditions)
        {
            return FindBy(ds, strTableName, objConditions);
        }

        /// <summary>
        /// The table named and, through the data set's relations, the child rows of every row read,
        /// down the whole hierarchy.
        /// </summary>
        public static DataSetBase FindByGerarchico(DataSetBase ds, string strTableName, Conditions objConditions)
        {
            FindBy(ds, strTableName, objConditions);
            _LeggiFigli(ds, ds.Tables[strTableName], new HashSet<string> { strTableName });
            return ds;
        }

        private static void _LeggiFigli(DataSetBase ds, DataTable dtPadre, HashSet<string> visti)
        {
            foreach (DataRelation rel in dtPadre.ChildRelations)
            {
                DataTable dtFiglio = rel.ChildTable;
                if (!visti.Add(dtFiglio.TableName)) continue;
                foreach (DataRow drPadre in dtPadre.Rows.Cast<DataRow>().ToList())
                {
                    var cond = new Conditions();
                    for (int i = 0; i < rel.ChildColumns.Length; i++)
                        cond.AddNewCondition("AND", dtFiglio.TableName, rel.ChildColumns[i].ColumnName, "=", drPadre[rel.ParentColumns[i]]);
                    FindBy(ds, dtFiglio.TableName, cond);
                }
                _LeggiFigli(ds, dtFiglio, visti);
            }
        }
    }

    /// <summary>
    /// Writes a data set's changes back to its databases.
    /// </summary>
    public static class AcdaBase
    {
        /// <summary>
        /// Inserts and updates go table by table in writing order (OrdineAggiornamento, then the data
        /// set's order: parents first), deletions in the reverse order (children first). The written
        /// rows are accepted, and ds is returned.
        /// </summary>
        public static DataSetBase ScriviDati(DataSetBase ds)
        {
            if (ds == null || !ds.HasChanges()) return ds;
            var tabelle = ds.Tables.Cast<DataTable>().Select((t, i) => (t, i))
                .OrderBy(x => (x.t as DataTableBase)?.OrdineAggiornamento ?? 0).ThenBy(x => x.i).Select(x => x.t).ToList();
            foreach (DataTable dt in tabelle)
                _Scrivi(dt, DataViewRowState.Added | DataViewRowState.ModifiedCurrent);
            for (int i = tabelle.Count - 1; i >= 0; i--)
                _Scrivi(tabelle[i], DataViewRowState.Deleted);
            return ds;
        }

        private static void _Scrivi(DataTable dt, DataViewRowState stato)
        {
            DataRow[] righe = dt.Select(null, null, stato);
            if (righe.Length == 0) return;
            using (var cn = ConnessioneDB.Apri(AcdaGenerico.Database(dt)))
            using (var da = new SqlDataAdapter("SELECT * FROM " + AcdaGenerico.NomeTabella(dt), cn))
            using (var cb = new SqlCommandBuilder(da) { QuotePrefix = "[", QuoteSuffix = "]" })
            {
                da.Update(righe);
            }
        }
    }

    /// <summary>
    /// What the server holds.
    /// </summary>
    public static class AcdaDataBase
    {
        public static bool ExistDataBase(string strDatabase)
        {
            using (var cn = ConnessioneDB.Apri(""))
            using (var cmd = new SqlCommand("SELECT COUNT(*) FROM sys.databases WHERE name = @nome", cn))
            {
                cmd.Parameters.AddWithValue("@nome", ConnessioneDB.NomeEffettivo(strDatabase));
                return (int)cmd.ExecuteScalar() > 0;
            }
        }

        public static bool ExistTable(string strTable, string strDatabase)
        {
            using (var cn = ConnessioneDB.Apri(strDatabase))
            using (var cmd = new SqlCommand("SELECT COUNT(*) FROM INFORMATION_SCHEMA.TABLES WHERE TABLE_NAME = @nome", cn))
            {
                cmd.Parameters.AddWithValue("@nome", strTable);
                return (int)cmd.ExecuteScalar() > 0;
            }
        }
    }
}
