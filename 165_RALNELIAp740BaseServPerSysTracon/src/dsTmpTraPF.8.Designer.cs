namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    using System;
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class X808AC2Row : global::System.Data.DataRow {

            public string X808_CodFisF {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_CodFisFColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_CodFisFColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_CodFisFColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 16);
                    }
                }
            }
            
            public string X808_Cognome {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_CognomeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_CognomeColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_CognomeColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 40);
                    }
                }
            }
            
            public string X808_Nome {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_NomeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_NomeColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_NomeColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 18);
                    }
                }
            }
            
            public string X808_Sesso {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_SessoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_SessoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_SessoColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 1);
                    }
                }
            }
            
            public System.DateTime X808_DatNas {
                get {
                    try {
                        return ((global::System.DateTime)(this[this.dtX808AC2.X808_DatNasColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return new DateTime();
                    }
                }
                set {
                    if ((value == new DateTime())) {
                        this[this.dtX808AC2.X808_DatNasColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_DatNasColumn] = value;
                    }
                }
            }
            
            public string X808_CodComNas {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_CodComNasColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_CodComNasColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_CodComNasColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 4);
                    }
                }
            }
            
            public string X808_ComNas {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_ComNasColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_ComNasColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_ComNasColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 28);
                    }
                }
            }
            
            public string X808_ProNas {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_ProNasColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_ProNasColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_ProNasColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 2);
                    }
                }
            }
            
            public decimal X808_ImpAcq {
                get {
                    try {
                        return ((decimal)(this[this.dtX808AC2.X808_ImpAcqColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0M;
                    }
                }
                set {
                    if ((value == 0M)) {
                        this[this.dtX808AC2.X808_ImpAcqColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_ImpAcqColumn] = value;
                    }
                }
            }
            
            public string X808_CodEst {
                get {
                    try {
                        return ((string)(this[this.dtX808AC2.X808_CodEstColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return "";
                    }
                }
                set {
                    if (string.IsNullOrEmpty(value)) {
                        this[this.dtX808AC2.X808_CodEstColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX808AC2.X808_CodEstColumn] = global::Microsoft.VisualBasic.Strings.Left(value, 3);
                    }
                }
            }
        }
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        public partial class X810ECDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            
            private global::System.Data.DataColumn dcX810_DB7402025TCO;
            
            private global::System.Data.DataColumn dcX810_FLAG;
            
            private global::System.Data.DataColumn dcX810_Chiave;
            
            private global::System.Data.DataColumn dcX810_CodFis;
            
            private global::System.Data.DataColumn dcX810_SubIns;
            
            private global::System.Data.DataColumn dcX810_ImpDal;
            
            private global::System.Data.DataColumn dcX810_ImpAl;
            
            private global::System.Data.DataColumn dcX810_Simulazione;
            
            private global::System.Data.DataColumn dcX810_TipoDich;
            
            private global::System.Data.DataColumn dcX810_Filler01;
            
            private global::System.Data.DataColumn dcX810_Filler02;
            
            private global::System.Data.DataColumn dcX810_Filler03;
            
            private global::System.Data.DataColumn dcX810_Filler04;
            
            private global::System.Data.DataColumn dcX810_Filler05;
            
            private global::System.Data.DataColumn dcX810_Filler06;
            
            private global::System.Data.DataColumn dcX810_EC1_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC1_Dec;
            
            private global::System.Data.DataColumn dcX810_EC1_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC1_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC2_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC2_Dec;
            
            private global::System.Data.DataColumn dcX810_EC2_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC2_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC3_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC3_Dec;
            
            private global::System.Data.DataColumn dcX810_EC3_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC3_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC4_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC4_Dec;
            
            private global::System.Data.DataColumn dcX810_EC4_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC4_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC5_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC5_Dec;
            
            private global::System.Data.DataColumn dcX810_EC5_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC5_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC6_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC6_Dec;
            
            private global::System.Data.DataColumn dcX810_EC6_ValCiv;
            
            private global::System.Data.DataColumn dcX810_EC6_ValFis;
            
            private global::System.Data.DataColumn dcX810_Filler07;
            
            private global::System.Data.DataColumn dcX810_Filler08;
            
            private global::System.Data.DataColumn dcX810_Filler09;
            
            private global::System.Data.DataColumn dcX810_Filler10;
            
            private global::System.Data.DataColumn dcX810_EC8_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC8_Dec;
            
            private global::System.Data.DataColumn dcX810_EC8_Man;
            
            private global::System.Data.DataColumn dcX810_EC8_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC9_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC9_Dec;
            
            private global::System.Data.DataColumn dcX810_EC9_Man;
            
            private global::System.Data.DataColumn dcX810_EC9_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC10_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC10_Dec;
            
            private global::System.Data.DataColumn dcX810_EC10_Man;
            
            private global::System.Data.DataColumn dcX810_EC10_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC11_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC11_Dec;
            
            private global::System.Data.DataColumn dcX810_EC11_Man;
            
            private global::System.Data.DataColumn dcX810_EC11_ValFis;
            
            private global::System.Data.DataColumn dcX810_Filler11;
            
            private global::System.Data.DataColumn dcX810_Filler12;
            
            private global::System.Data.DataColumn dcX810_Filler13;
            
            private global::System.Data.DataColumn dcX810_Filler14;
            
            private global::System.Data.DataColumn dcX810_Filler15;
            
            private global::System.Data.DataColumn dcX810_EC13_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC13_Dec;
            
            private global::System.Data.DataColumn dcX810_EC13_Man;
            
            private global::System.Data.DataColumn dcX810_EC13_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC14_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC14_Dec;
            
            private global::System.Data.DataColumn dcX810_EC14_Man;
            
            private global::System.Data.DataColumn dcX810_EC14_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC15_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC15_Dec;
            
            private global::System.Data.DataColumn dcX810_EC15_Man;
            
            private global::System.Data.DataColumn dcX810_EC15_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC16_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC16_Dec;
            
            private global::System.Data.DataColumn dcX810_EC16_Man;
            
            private global::System.Data.DataColumn dcX810_EC16_ValFis;
            
            private global::System.Data.DataColumn dcX810_EC17_EccPreg;
            
            private global::System.Data.DataColumn dcX810_EC17_Dec;
            
            private global::System.Data.DataColumn dcX810_EC17_Man;
            
            private global::System.Data.DataColumn dcX810_EC17_ValFis;
            
            internal X810ECDataTable() : 
                    base("X810EC") {
                this.InitClass();
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }
            
            internal X810ECDataTable(global::System.Data.DataTable table) : 
                    base(table.TableName) {
                this.NomeDatabase = "";
                this.OrdineAggiornamento = 0;
            }

            internal void InitVars() {
                this.dcX810_DB7402025TCO = base.Columns["X810_DB7402025TCO"];
                this.dcX810_FLAG = base.Columns["X810_FLAG"];
                this.dcX810_Chiave = base.Columns["X810_Chiave"];
                this.dcX810_CodFis = base.Columns["X810_CodFis"];
                this.dcX810_SubIns = base.Columns["X810_SubIns"];
                this.dcX810_ImpDal = base.Columns["X810_ImpDal"];
                this.dcX810_ImpAl = base.Columns["X810_ImpAl"];
                this.dcX810_Simulazione = base.Columns["X810_Simulazione"];
                this.dcX810_TipoDich = base.Columns["X810_TipoDich"];
                this.dcX810_Filler01 = base.Columns["X810_Filler01"];
                this.dcX810_Filler02 = base.Columns["X810_Filler02"];
                this.dcX810_Filler03 = base.Columns["X810_Filler03"];
                this.dcX810_Filler04 = base.Columns["X810_Filler04"];
                this.dcX810_Filler05 = base.Columns["X810_Filler05"];
                this.dcX810_Filler06 = base.Columns["X810_Filler06"];
                this.dcX810_EC1_EccPreg = base.Columns["X810_EC1_EccPreg"];
                this.dcX810_EC1_Dec = base.Columns["X810_EC1_Dec"];
                this.dcX810_EC1_ValCiv = base.Columns["X810_EC1_ValCiv"];
                this.dcX810_EC1_ValFis = base.Columns["X810_EC1_ValFis"];
                this.dcX810_EC2_EccPreg = base.Columns["X810_EC2_EccPreg"];
                this.dcX810_EC2_Dec = base.Columns["X810_EC2_Dec"];
                this.dcX810_EC2_ValCiv = base.Columns["X810_EC2_ValCiv"];
                this.dcX810_EC2_ValFis = base.Columns["X810_EC2_ValFis"];
                this.dcX810_EC3_EccPreg = base.Columns["X810_EC3_EccPreg"];
                this.dcX810_EC3_Dec = base.Columns["X810_EC3_Dec"];
                this.dcX810_EC3_ValCiv = base.Columns["X810_EC3_ValCiv"];
                this.dcX810_EC3_ValFis = base.Columns["X810_EC3_ValFis"];
                this.dcX810_EC4_EccPreg = base.Columns["X810_EC4_EccPreg"];
                this.dcX810_EC4_Dec = base.Columns["X810_EC4_Dec"];
                this.dcX810_EC4_ValCiv = base.Columns["X810_EC4_ValCiv"];
                this.dcX810_EC4_ValFis = base.Columns["X810_EC4_ValFis"];
                this.dcX810_EC5_EccPreg = base.Columns["X810_EC5_EccPreg"];
                this.dcX810_EC5_Dec = base.Columns["X810_EC5_Dec"];
                this.dcX810_EC5_ValCiv = base.Columns["X810_EC5_ValCiv"];
                this.dcX810_EC5_ValFis = base.Columns["X810_EC5_ValFis"];
                this.dcX810_EC6_EccPreg = base.Columns["X810_EC6_EccPreg"];
                this.dcX810_EC6_Dec = base.Columns["X810_EC6_Dec"];
                this.dcX810_EC6_ValCiv = base.Columns["X810_EC6_ValCiv"];
                this.dcX810_EC6_ValFis = base.Columns["X810_EC6_ValFis"];
                this.dcX810_Filler07 = base.Columns["X810_Filler07"];
                this.dcX810_Filler08 = base.Columns["X810_Filler08"];
                this.dcX810_Filler09 = base.Columns["X810_Filler09"];
                this.dcX810_Filler10 = base.Columns["X810_Filler10"];
                this.dcX810_EC8_EccPreg = base.Columns["X810_EC8_EccPreg"];
                this.dcX810_EC8_Dec = base.Columns["X810_EC8_Dec"];
                this.dcX810_EC8_Man = base.Columns["X810_EC8_Man"];
                this.dcX810_EC8_ValFis = base.Columns["X810_EC8_ValFis"];
                this.dcX810_EC9_EccPreg = base.Columns["X810_EC9_EccPreg"];
                this.dcX810_EC9_Dec = base.Columns["X810_EC9_Dec"];
                this.dcX810_EC9_Man = base.Columns["X810_EC9_Man"];
                this.dcX810_EC9_ValFis = base.Columns["X810_EC9_ValFis"];
                this.dcX810_EC10_EccPreg = base.Columns["X810_EC10_EccPreg"];
                this.dcX810_EC10_Dec = base.Columns["X810_EC10_Dec"];
                this.dcX810_EC10_Man = base.Columns["X810_EC10_Man"];
                this.dcX810_EC10_ValFis = base.Columns["X810_EC10_ValFis"];
                this.dcX810_EC11_EccPreg = base.Columns["X810_EC11_EccPreg"];
                this.dcX810_EC11_Dec = base.Columns["X810_EC11_Dec"];
                this.dcX810_EC11_Man = base.Columns["X810_EC11_Man"];
                this.dcX810_EC11_ValFis = base.Columns["X810_EC11_ValFis"];
                this.dcX810_Filler11 = base.Columns["X810_Filler11"];
                this.dcX810_Filler12 = base.Columns["X810_Filler12"];
                this.dcX810_Filler13 = base.Columns["X810_Filler13"];
                this.dcX810_Filler14 = base.Columns["X810_Filler14"];
                this.dcX810_Filler15 = base.Columns["X810_Filler15"];
                this.dcX810_EC13_EccPreg = base.Columns["X810_EC13_EccPreg"];
                this.dcX810_EC13_Dec = base.Columns["X810_EC13_Dec"];
                this.dcX810_EC13_Man = base.Columns["X810_EC13_Man"];
                this.dcX810_EC13_ValFis = base.Columns["X810_EC13_ValFis"];
                this.dcX810_EC14_EccPreg = base.Columns["X810_EC14_EccPreg"];
                this.dcX810_EC14_Dec = base.Columns["X810_EC14_Dec"];
                this.dcX810_EC14_Man = base.Columns["X810_EC14_Man"];
                this.dcX810_EC14_ValFis = base.Columns["X810_EC14_ValFis"];
                this.dcX810_EC15_EccPreg = base.Columns["X810_EC15_EccPreg"];
                this.dcX810_EC15_Dec = base.Columns["X810_EC15_Dec"];
                this.dcX810_EC15_Man = base.Columns["X810_EC15_Man"];
                this.dcX810_EC15_ValFis = base.Columns["X810_EC15_ValFis"];
                this.dcX810_EC16_EccPreg = base.Columns["X810_EC16_EccPreg"];
                this.dcX810_EC16_Dec = base.Columns["X810_EC16_Dec"];
                this.dcX810_EC16_Man = base.Columns["X810_EC16_Man"];
                this.dcX810_EC16_ValFis = base.Columns["X810_EC16_ValFis"];
                this.dcX810_EC17_EccPreg = base.Columns["X810_EC17_EccPreg"];
                this.dcX810_EC17_Dec = base.Columns["X810_EC17_Dec"];
                this.dcX810_EC17_Man = base.Columns["X810_EC17_Man"];
                this.dcX810_EC17_ValFis = base.Columns["X810_EC17_ValFis"];
            }
        }
    }
}
