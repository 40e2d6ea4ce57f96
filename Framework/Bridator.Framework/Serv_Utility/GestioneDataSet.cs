using System.Data;
using Bridator.Framework.Base.Serv_DefBase;

namespace Bridator.Framework.Base.Serv_Utility
{
    public static class GestioneDataSet
    {
        /// <summary>
        /// Brings dsNuovo's rows into dsBase (rows with the same key are replaced, new tables and
        /// columns added) and returns dsBase; with no dsBase, dsNuovo itself.
        /// </summary>
        public static DataSetBase EseguiMerge(DataSetBase dsBase, DataSetBase dsNuovo)
        {
            if (dsBase == null) return dsNuovo;
            if (dsNuovo == null || ReferenceEquals(dsBase, dsNuovo)) return dsBase;
            dsBase.Merge(dsNuovo, false, MissingSchemaAction.Add);
            return dsBase;
        }
    }
}
