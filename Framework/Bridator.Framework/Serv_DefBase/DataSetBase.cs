using System.Data;
using System.Runtime.Serialization;

namespace Bridator.Framework.Base.Serv_DefBase
{
    /// <summary>
    /// The base of every typed data set of the tax-return data layer: a DataSet whose tables are
    /// DataTableBase, read from and written to XML and SQL Server through the DataSet's own
    /// members (ReadXml/WriteXml, data adapters).
    /// </summary>
    public partial class DataSetBase : DataSet
    {
        public DataSetBase() { }

        protected DataSetBase(SerializationInfo info, StreamingContext context) : base(info, context) { }
    }
}
