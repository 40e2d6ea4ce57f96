// The 760 returns of the previous year, as the 760 transfer checks that the archive to convert
// is not empty: no file held it. It follows dsAnagrafica750Prec (the previous year's database),
// with the one table the transfer names.
namespace Bridator.p760.Base.Serv_Persistenza
{
    using System;
    using System.Data;
    using Bridator.Framework.Base.Serv_DefBase;

    [Serializable()]
    public partial class dsAnagrafica760Prec : DataSetBase
    {
        private _760_001DataTable dt760_001;

        public dsAnagrafica760Prec() : base()
        {
            this.DataSetName = "dsAnagrafica760Prec";
            this.dt760_001 = new _760_001DataTable();
            base.Tables.Add(this.dt760_001);
        }

        public _760_001DataTable _760_001
        {
            get { return this.dt760_001; }
        }

        public partial class _760_001DataTable : DataTableBase
        {
            internal _760_001DataTable() : base("760_001")
            {
                this.NomeDatabase = "TELROTRO-2023";
                this.OrdineAggiornamento = 0;
            }
        }
    }
}
