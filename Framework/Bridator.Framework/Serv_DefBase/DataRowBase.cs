using System;
using System.Data;
using System.Globalization;

namespace Bridator.Framework.Base.Serv_DefBase
{
    /// <summary>
    /// The base of every typed row of the tax-return data sets. The typed properties read their
    /// cell through the GetField helpers and write it through SetField:
    /// <list type="bullet">
    /// <item>an empty cell (DBNull, Nothing or blank text) reads as 0 for the numeric helpers and
    /// as "" for GetFieldString;</item>
    /// <item>bolNegative True gives the stored amount with its sign reversed, False the amount as
    /// stored;</item>
    /// <item>SetField puts the value, as given, into the cell it is handed; Nothing becomes DBNull.</item>
    /// </list>
    /// A cell that holds something that is not a number raises an InvalidCastException naming the
    /// column.
    /// </summary>
    public class DataRowBase : DataRow
    {
        protected internal DataRowBase(DataRowBuilder builder) : base(builder) { }

        /// <summary>
        /// Set by the callers that watch the row's changes: true once a value of the row has been
        /// changed and the row needs writing.
        /// </summary>
        public bool AreaUpd { get; set; }

        /// <summary>The row itself, for the rows that reach their cells through Row.Item.</summary>
        public DataRowBase Row => this;

        private static bool _IsEmpty(object value)
        {
            return value == null || value is DBNull || (value is string s && s.Trim().Length == 0);
        }

        private static InvalidCastException _NotNumber(object value, string columnName, Type type, Exception inner)
        {
            return new InvalidCastException(
                string.Format("Il valore '{0}' della colonna {1} non e' convertibile in {2}.", value, columnName, type.Name), inner);
        }

        private static T _Number<T>(object value, string columnName) where T : struct
        {
            if (_IsEmpty(value)) return default;
            try
            {
                return (T)Convert.ChangeType(value, typeof(T), CultureInfo.CurrentCulture);
            }
            catch (Exception ex) when (ex is FormatException || ex is InvalidCastException || ex is OverflowException)
            {
                throw _NotNumber(value, columnName, typeof(T), ex);
            }
        }

        /// <summary>The cell as a Long: 0 when empty, the sign reversed when bolNegative.</summary>
        protected long GetFieldlong(object value, string columnName, bool bolNegative = false)
        {
            long l = _Number<long>(value, columnName);
            return bolNegative ? -l : l;
        }

        protected long GetFieldlong<T>(T value, string columnName, bool bolNegative = false)
        {
            return GetFieldlong((object)value, columnName, bolNegative);
        }

        /// <summary>The row's cell of column as a Long, as GetFieldlong(value, name, bolNegative).</summary>
        protected long GetFieldlong(DataColumn column, bool bolNegative = false)
        {
            return GetFieldlong(this[column], column.ColumnName, bolNegative);
        }

        /// <summary>The same read as GetFieldlong: Int64 is the Long.</summary>
        protected long GetFieldInt64(object value, string columnName, bool bolNegative = false)
        {
            return GetFieldlong(value, columnName, bolNegative);
        }

        /// <summary>The cell as a Decimal: 0 when empty, the sign reversed when bolNegative.</summary>
        protected decimal GetFieldDec(object value, string columnName, bool bolNegative = false)
        {
            decimal d = _Number<decimal>(value, columnName);
            return bolNegative ? -d : d;
        }

        protected decimal GetFieldDec<T>(T value, string columnName, bool bolNegative = false)
        {
            return GetFieldDec((object)value, columnName, bolNegative);
        }

        protected decimal GetFieldDec(DataColumn column, bool bolNegative = false)
        {
            return GetFieldDec(this[column], column.ColumnName, bolNegative);
        }

        /// <summary>The cell as a Short: 0 when empty.</summary>
        protected short GetFieldShort(object value, string columnName)
        {
            return _Number<short>(value, columnName);
        }

        protected short GetFieldShort<T>(T value, string columnName)
        {
            return GetFieldShort((object)value, columnName);
        }

        protected short GetFieldShort(DataColumn column)
        {
            return GetFieldShort(this[column], column.ColumnName);
        }

        /// <summary>The cell as an Integer: 0 when empty.</summary>
        protected int GetFieldInt(object value, string columnName)
        {
            return _Number<int>(value, columnName);
        }

        protected int GetFieldInt<T>(T value, string columnName)
        {
            return GetFieldInt((object)value, columnName);
        }

        /// <summary>The row's cell of column as an Integer: 0 when empty.</summary>
        protected int GetFieldInt(DataColumn column)
        {
            return GetFieldInt(this[column], column.ColumnName);
        }

        /// <summary>The cell as text: "" when DBNull or Nothing.</summary>
        protected string GetFieldString(object value, string columnName)
        {
            if (value == null || value is DBNull) return "";
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        protected string GetFieldString<T>(T value, string columnName)
        {
            return GetFieldString((object)value, columnName);
        }

        protected string GetFieldString(DataColumn column)
        {
            return GetFieldString(this[column], column.ColumnName);
        }

        /// <summary>
        /// Puts value into field, the cell the caller then stores in the row: the value as given,
        /// DBNull for Nothing.
        /// </summary>
        protected void SetField<T>(ref object field, T value, string columnName)
        {
            field = value == null ? DBNull.Value : (object)value;
        }

        /// <summary>Stores value in the row's cell of column, as SetField(cell, value, name) does.</summary>
        protected void SetField<T>(DataColumn column, T value)
        {
            object field = this[column];
            SetField(ref field, value, column.ColumnName);
            this[column] = field;
        }
    }
}
