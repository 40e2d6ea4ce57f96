using System.Collections.Generic;
using System.Text;
using Bridator.Framework.Base.Acda_AccessoBase;

namespace Bridator.Framework.Base.Acda_Accesso
{
    /// <summary>
    /// Builds a SELECT (or, with Delete, a DELETE) on a main table: its columns, joined tables,
    /// comparisons with values (sent as parameters) and ordering.
    /// </summary>
    public class SQLHelper
    {
        public enum TypeQuery
        {
            Select = 0
        }

        /// <summary>
        /// The kinds of statement and server the callers name as the first argument; every one
        /// builds the same SQL Server statement.
        /// </summary>
        public static class SQLActionTypes
        {
            public const short Select = 0;
        }

        public static class TipoDB
        {
            public const short SqlServer = 0;
        }

        public static class Distintivo
        {
            public const short GetAggregazione = 0;
        }

        /// <summary>
        /// The comparison of a column with a value. The callers name equality under these names.
        /// </summary>
        public enum TipoConfronto
        {
            UGUALE = 0,
            Uguale = 0,
            DI_UGUALE = 0,
            EuguaglianzaValore = 0
        }

        /// <summary>
        /// The columns read: those of the main table (optionally as their maximum) and those of
        /// joined tables.
        /// </summary>
        public class SelectColumns
        {
            internal readonly List<string> Colonne = new List<string>();

            /// <summary>
            /// bolMax reads the column's highest value instead (an aggregate over the rows).
            /// </summary>
            public void AddColumnPrinc(string strColonna, bool bolMax = false)
            {
                Colonne.Add(bolMax ? "MAX({0}.[" + strColonna + "])" : "{0}.[" + strColonna + "]");
            }

            public void AddColumn(string strTabella, string strColonna)
            {
                Colonne.Add("[" + strTabella + "].[" + strColonna + "]");
            }
        }

        private class Join
        {
            public string Tabella;
            public readonly List<KeyValuePair<string, string>> Campi = new List<KeyValuePair<string, string>>();
        }

        private readonly int _shrTipo;
        private readonly string _strTabella;
        private readonly SelectColumns _objColonne;
        private readonly List<Join> _lstJoin = new List<Join>();
        private readonly StringBuilder _sbWhere = new StringBuilder();
        private readonly List<string> _lstOrder = new List<string>();
        private readonly ComandoSQL _objComando = new ComandoSQL();

        /// <summary>
        /// With Delete the statement deletes the main table's rows that meet the comparisons.
        /// </summary>
        public bool Delete = false;

        public SQLHelper(int shrTipo, string strTabella, SelectColumns objColonne = null)
        {
            _shrTipo = shrTipo;
            _strTabella = strTabella;
            _objColonne = objColonne;
        }

        private string Princ => "[" + _strTabella + "]";

        /// <summary>
        /// Joins strTabella (rows may be missing there) on column strColPrinc of the main table =
        /// strColJoin; returns the join's index for AddJoinOtherCondition.
        /// </summary>
        public int NewJoinStatement(string strTabella, string strColPrinc, string strColJoin)
        {
            var j = new Join { Tabella = strTabella };
            j.Campi.Add(new KeyValuePair<string, string>(strColPrinc, strColJoin));
            _lstJoin.Add(j);
            return _lstJoin.Count - 1;
        }

        public void AddJoinOtherCondition(int intJoin, string strColPrinc, string strColJoin)
        {
            _lstJoin[intJoin].Campi.Add(new KeyValuePair<string, string>(strColPrinc, strColJoin));
        }

        /// <summary>
        /// strLogica ("", "AND", "OR") joins the comparison to the one before.
        /// </summary>
        public void AddConfCampoValore(string strLogica, string strTabella, string strColonna, TipoConfronto eTipo, object objValore)
        {
            string strPar = "@p" + _objComando.Parametri.Count;
            if (_sbWhere.Length > 0) _sbWhere.Append(' ').Append(string.IsNullOrWhiteSpace(strLogica) ? "AND" : strLogica.Trim()).Append(' ');
            _sbWhere.Append("[" + strTabella + "].[" + strColonna + "] = " + strPar);
            _objComando.Parametri[strPar] = objValore;
        }

        public void AddConfCampoPrincValore(string strLogica, string strColonna, TipoConfronto eTipo, object objValore)
        {
            AddConfCampoValore(strLogica, _strTabella, strColonna, eTipo, objValore);
        }

        public void AddOrderByPrinc(string strColonna)
        {
            _lstOrder.Add(Princ + ".[" + strColonna + "]");
        }

        public ComandoSQL CreateSQL()
        {
            var sb = new StringBuilder();
            if (Delete)
                sb.Append("DELETE FROM ").Append(Princ);
            else
            {
                sb.Append("SELECT ");
                if (_objColonne == null || _objColonne.Colonne.Count == 0) sb.Append("*");
                else sb.Append(string.Join(", ", _objColonne.Colonne.ConvertAll(c => string.Format(c, Princ))));
                sb.Append(" FROM ").Append(Princ);
                foreach (var j in _lstJoin)
                {
                    sb.Append(" LEFT JOIN [").Append(j.Tabella).Append("] ON ");
                    sb.Append(string.Join(" AND ", j.Campi.ConvertAll(c => Princ + ".[" + c.Key + "] = [" + j.Tabella + "].[" + c.Value + "]")));
                }
            }
            if (_sbWhere.Length > 0) sb.Append(" WHERE ").Append(_sbWhere);
            if (!Delete && _lstOrder.Count > 0) sb.Append(" ORDER BY ").Append(string.Join(", ", _lstOrder));
            _objComando.Testo = sb.ToString();
            return _objComando;
        }
    }
}
