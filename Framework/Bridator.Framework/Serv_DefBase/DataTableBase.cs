using System.Data;
using System.Runtime.Serialization;

namespace Bridator.Framework.Base.Serv_DefBase
{
    /// <summary>
    /// The base of every typed table of the tax-return data sets. Besides the table itself it
    /// carries where its rows live: the database (NomeDatabase, whose year YearForDbUnico repeats),
    /// the schema, the order in which the data sets are written (OrdineAggiornamento) and the
    /// program the table belongs to (ProgramNs). The typed tables set them in their constructors.
    /// </summary>
    public class DataTableBase : DataTable
    {
        public DataTableBase() { }

        public DataTableBase(string tableName) : base(tableName) { }

        protected DataTableBase(SerializationInfo info, StreamingContext context) : base(info, context) { }

        /// <summary>The database that holds the table's rows.</summary>
        public string NomeDatabase { get; set; } = "";

        /// <summary>The year of the yearly database, "0000" for a database of every year.</summary>
        public string YearForDbUnico { get; set; } = "";

        /// <summary>The database schema of the table; empty for the default one.</summary>
        public string Schema { get; set; } = "";

        /// <summary>The place of the table in the writing order: lower values are written first.</summary>
        public int OrdineAggiornamento { get; set; }

        /// <summary>The program (namespace) the table belongs to, e.g. "obbedor".</summary>
        public string ProgramNs { get; set; } = "";
    }
}
