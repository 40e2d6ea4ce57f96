namespace RALNELIA.Iva.Base.Serv_PerSysTracont {

    public partial class dsTmpTraIva : Bridator.Framework.Base.Serv_DefBase.DataSetBase {

        // The enumeration that the table's IEnumerable declares and no file held.
        public partial class X802DatDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {

            public global::System.Collections.IEnumerator GetEnumerator() {
                return this.Rows.GetEnumerator();
            }
        }
    }
}
