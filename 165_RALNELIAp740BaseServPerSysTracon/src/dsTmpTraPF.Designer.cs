namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.Diagnostics.DebuggerStepThrough()]
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        public partial class X802REDataTable : global::Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable  {
            
            private global::System.Data.DataColumn dcX802_DB7402025TCO;
            
            private global::System.Data.DataColumn dcX802_FLAG;
            
            private global::System.Data.DataColumn dcX802_Chiave;
            
            private global::System.Data.DataColumn dcX802_CodFis;
            
            private global::System.Data.DataColumn dcX802_SubIns;
            
            private global::System.Data.DataColumn dcX802_ImpDal;
            
            private global::System.Data.DataColumn dcX802_ImpAl;
            
            private global::System.Data.DataColumn dcX802_Simulazione;
            
            private global::System.Data.DataColumn dcX802_TipoDich;
            
            private global::System.Data.DataColumn dcX802_RipCodif;
            
            private global::System.Data.DataColumn dcX802_E1DesAt;
            
            private global::System.Data.DataColumn dcX802_E1Codif;
            
            private global::System.Data.DataColumn dcX802_TraStudi;
            
            private global::System.Data.DataColumn dcX802_E1CauseStu;
            
            private global::System.Data.DataColumn dcX802_VarAttE;
            
            private global::System.Data.DataColumn dcX802_CodComAt;
            
            private global::System.Data.DataColumn dcX802_ComAt;
            
            private global::System.Data.DataColumn dcX802_IndAt;
            
            private global::System.Data.DataColumn dcX802_CapAt;
            
            private global::System.Data.DataColumn dcX802_ProAt;
            
            private global::System.Data.DataColumn dcX802_DatCessAtt;

            private global::System.Data.DataColumn dcX802_ContrMin;
            
            private global::System.Data.DataColumn dcX802_E2Red;
            
            private global::System.Data.DataColumn dcX802_E2;
            
            private global::System.Data.DataColumn dcX802_E3AltreSpe;
            
            private global::System.Data.DataColumn dcX802_E4;
            
            private global::System.Data.DataColumn dcX802_E5Altro;
            
            private global::System.Data.DataColumn dcX802_E7QuoteAmm;
            
            private global::System.Data.DataColumn dcX802_Filler01;
            
            private global::System.Data.DataColumn dcX802_Filler02;
            
            private global::System.Data.DataColumn dcX802_E7Magg;
            
            private global::System.Data.DataColumn dcX802_E7Magg_29;
            
            private global::System.Data.DataColumn dcX802_E8Oneri;
            
            private global::System.Data.DataColumn dcX802_E8Magg;
            
            private global::System.Data.DataColumn dcX802_E8Magg_29;
            
            private global::System.Data.DataColumn dcX802_E9;
            
            private global::System.Data.DataColumn dcX802_E10AltreSpe;
            
            private global::System.Data.DataColumn dcX802_E10DiCuiBeni;
            
            private global::System.Data.DataColumn dcX802_Filler10;
            
            private global::System.Data.DataColumn dcX802_E11CoCoCo;
            
            private global::System.Data.DataColumn dcX802_Filler08;
            
            private global::System.Data.DataColumn dcX802_E12;
            
            private global::System.Data.DataColumn dcX802_Filler09;
            
            private global::System.Data.DataColumn dcX802_E13;
            
            private global::System.Data.DataColumn dcX802_E14;
            
            private global::System.Data.DataColumn dcX802_E15Altre;
            
            private global::System.Data.DataColumn dcX802_E15SpeseAdd;
            
            private global::System.Data.DataColumn dcX802_E16DiCui;
            
            private global::System.Data.DataColumn dcX802_E16Altre;
            
            private global::System.Data.DataColumn dcX802_E17DiCui;

            private global::System.Data.DataColumn dcX802_E17AltreSpeForm;
            
            private global::System.Data.DataColumn dcX802_E17Altre;
            
            private global::System.Data.DataColumn dcX802_E18;
            
            private global::System.Data.DataColumn dcX802_E19Div;
            
            private global::System.Data.DataColumn dcX802_Filler03;
            
            private global::System.Data.DataColumn dcX802_E19Costi;
            
            private global::System.Data.DataColumn dcX802_E19Altri;
            
            private global::System.Data.DataColumn dcX802_E19c3;
            
            private global::System.Data.DataColumn dcX802_E26;
            
            private global::System.Data.DataColumn dcX802_C_TipoTras;
            
            private global::System.Data.DataColumn dcX802_C_GGCalc_1;
            
            private global::System.Data.DataColumn dcX802_C_GGPeriodo_1;
            
            private global::System.Data.DataColumn dcX802_C_GGCalc_2;
            
            private global::System.Data.DataColumn dcX802_C_GGPeriodo_2;
            
            private global::System.Data.DataColumn dcX802_C_GGCalc_3;
            
            private global::System.Data.DataColumn dcX802_C_GGPeriodo_3;
            
            private global::System.Data.DataColumn dcX802_C_GGCalc_4;
            
            private global::System.Data.DataColumn dcX802_C_GGPeriodo_4;
            
            private global::System.Data.DataColumn dcX802_C_GGCalc_5;
            
            private global::System.Data.DataColumn dcX802_C_GGPeriodo_5;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_1;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_2;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_3;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_4;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_5;
            
            private global::System.Data.DataColumn dcX802_C_Cos5_6;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_1;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_2;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_3;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_4;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_5;
            
            private global::System.Data.DataColumn dcX802_C_Spe5_6;
            
            private global::System.Data.DataColumn dcX802_S25_c1Num;
            
            private global::System.Data.DataColumn dcX802_S25_c2Imp;
            
            private global::System.Data.DataColumn dcX802_S25_c3Num;
            
            private global::System.Data.DataColumn dcX802_S25_c4Imp;
            
            private global::System.Data.DataColumn dcX802_S26_c1Num;
            
            private global::System.Data.DataColumn dcX802_S26_c2Imp;
            
            private global::System.Data.DataColumn dcX802_S26_c3Num;
            
            private global::System.Data.DataColumn dcX802_S26_c4Imp;
            
            private global::System.Data.DataColumn dcX802_Filler04;
            
            private global::System.Data.DataColumn dcX802_Filler05;
            
            private global::System.Data.DataColumn dcX802_EsenteIva;
            
            private global::System.Data.DataColumn dcX802_VolAff;
            
            private global::System.Data.DataColumn dcX802_AltreOp;
            
            private global::System.Data.DataColumn dcX802_G17_StudiB;
            
            private global::System.Data.DataColumn dcX802_Iva;
            
            private global::System.Data.DataColumn dcX802_SplitPayment;

            private global::System.Data.DataColumn dcX802_IvaDiCuiAnniPrec;
            
            private global::System.Data.DataColumn dcX802_IvaDiCuiAnnoCorr;
            
            private global::System.Data.DataColumn dcX802_G19_StudiC;
            
            private global::System.Data.DataColumn dcX802_AltraIva;
            
            private global::System.Data.DataColumn dcX802_Filler06;
            
            private global::System.Data.DataColumn dcX802_H_ValBeniStr;
            
            private global::System.Data.DataColumn dcX802_Filler07;

            private global::System.Data.DataColumn dcX802_E3Corr;
            
            private global::System.Data.DataColumn dcX802_E10AQuoAmm1;
            
            private global::System.Data.DataColumn dcX802_E10AQuoAmm2;
            
            private global::System.Data.DataColumn dcX802_E11AltreSpese;
            
            private global::System.Data.DataColumn dcX802_E11MaggPers;
            
            private global::System.Data.DataColumn dcX802_E11SpeseDip;
			internal void InitVars() {
		this.dcX802_DB7402025TCO = base.Columns["X802_DB7402025TCO"];
		this.dcX802_FLAG = base.Columns["X802_FLAG"];
		this.dcX802_Chiave = base.Columns["X802_Chiave"];
		this.dcX802_CodFis = base.Columns["X802_CodFis"];
		this.dcX802_SubIns = base.Columns["X802_SubIns"];
		this.dcX802_ImpDal = base.Columns["X802_ImpDal"];
		this.dcX802_ImpAl = base.Columns["X802_ImpAl"];
		this.dcX802_Simulazione = base.Columns["X802_Simulazione"];
		this.dcX802_TipoDich = base.Columns["X802_TipoDich"];
		this.dcX802_RipCodif = base.Columns["X802_RipCodif"];
		this.dcX802_E1DesAt = base.Columns["X802_E1DesAt"];
		this.dcX802_E1Codif = base.Columns["X802_E1Codif"];
		this.dcX802_TraStudi = base.Columns["X802_TraStudi"];
		this.dcX802_E1CauseStu = base.Columns["X802_E1CauseStu"];
		this.dcX802_VarAttE = base.Columns["X802_VarAttE"];
		this.dcX802_CodComAt = base.Columns["X802_CodComAt"];
		this.dcX802_ComAt = base.Columns["X802_ComAt"];
		this.dcX802_IndAt = base.Columns["X802_IndAt"];
		this.dcX802_CapAt = base.Columns["X802_CapAt"];
		this.dcX802_ProAt = base.Columns["X802_ProAt"];
		this.dcX802_DatCessAtt = base.Columns["X802_DatCessAtt"];
		this.dcX802_ContrMin = base.Columns["X802_ContrMin"];
		this.dcX802_E2Red = base.Columns["X802_E2Red"];
		this.dcX802_E2 = base.Columns["X802_E2"];
		this.dcX802_E3AltreSpe = base.Columns["X802_E3AltreSpe"];
		this.dcX802_E4 = base.Columns["X802_E4"];
		this.dcX802_E5Altro = base.Columns["X802_E5Altro"];
		this.dcX802_E7QuoteAmm = base.Columns["X802_E7QuoteAmm"];
		this.dcX802_Filler01 = base.Columns["X802_Filler01"];
		this.dcX802_Filler02 = base.Columns["X802_Filler02"];
		this.dcX802_E7Magg = base.Columns["X802_E7Magg"];
		this.dcX802_E7Magg_29 = base.Columns["X802_E7Magg_29"];
		this.dcX802_E8Oneri = base.Columns["X802_E8Oneri"];
		this.dcX802_E8Magg = base.Columns["X802_E8Magg"];
		this.dcX802_E8Magg_29 = base.Columns["X802_E8Magg_29"];
		this.dcX802_E9 = base.Columns["X802_E9"];
		this.dcX802_E10AltreSpe = base.Columns["X802_E10AltreSpe"];
		this.dcX802_E10DiCuiBeni = base.Columns["X802_E10DiCuiBeni"];
		this.dcX802_Filler10 = base.Columns["X802_Filler10"];
		this.dcX802_E11CoCoCo = base.Columns["X802_E11CoCoCo"];
		this.dcX802_Filler08 = base.Columns["X802_Filler08"];
		this.dcX802_E12 = base.Columns["X802_E12"];
		this.dcX802_Filler09 = base.Columns["X802_Filler09"];
		this.dcX802_E13 = base.Columns["X802_E13"];
		this.dcX802_E14 = base.Columns["X802_E14"];
		this.dcX802_E15Altre = base.Columns["X802_E15Altre"];
		this.dcX802_E15SpeseAdd = base.Columns["X802_E15SpeseAdd"];
		this.dcX802_E16DiCui = base.Columns["X802_E16DiCui"];
		this.dcX802_E16Altre = base.Columns["X802_E16Altre"];
		this.dcX802_E17DiCui = base.Columns["X802_E17DiCui"];
		this.dcX802_E17AltreSpeForm = base.Columns["X802_E17AltreSpeForm"];
		this.dcX802_E17Altre = base.Columns["X802_E17Altre"];
		this.dcX802_E18 = base.Columns["X802_E18"];
		this.dcX802_E19Div = base.Columns["X802_E19Div"];
		this.dcX802_Filler03 = base.Columns["X802_Filler03"];
		this.dcX802_E19Costi = base.Columns["X802_E19Costi"];
		this.dcX802_E19Altri = base.Columns["X802_E19Altri"];
		this.dcX802_E19c3 = base.Columns["X802_E19c3"];
		this.dcX802_E26 = base.Columns["X802_E26"];
		this.dcX802_C_TipoTras = base.Columns["X802_C_TipoTras"];
		this.dcX802_C_GGCalc_1 = base.Columns["X802_C_GGCalc_1"];
		this.dcX802_C_GGPeriodo_1 = base.Columns["X802_C_GGPeriodo_1"];
		this.dcX802_C_GGCalc_2 = base.Columns["X802_C_GGCalc_2"];
		this.dcX802_C_GGPeriodo_2 = base.Columns["X802_C_GGPeriodo_2"];
		this.dcX802_C_GGCalc_3 = base.Columns["X802_C_GGCalc_3"];
		this.dcX802_C_GGPeriodo_3 = base.Columns["X802_C_GGPeriodo_3"];
		this.dcX802_C_GGCalc_4 = base.Columns["X802_C_GGCalc_4"];
		this.dcX802_C_GGPeriodo_4 = base.Columns["X802_C_GGPeriodo_4"];
		this.dcX802_C_GGCalc_5 = base.Columns["X802_C_GGCalc_5"];
		this.dcX802_C_GGPeriodo_5 = base.Columns["X802_C_GGPeriodo_5"];
		this.dcX802_C_Cos5_1 = base.Columns["X802_C_Cos5_1"];
		this.dcX802_C_Cos5_2 = base.Columns["X802_C_Cos5_2"];
		this.dcX802_C_Cos5_3 = base.Columns["X802_C_Cos5_3"];
		this.dcX802_C_Cos5_4 = base.Columns["X802_C_Cos5_4"];
		this.dcX802_C_Cos5_5 = base.Columns["X802_C_Cos5_5"];
		this.dcX802_C_Cos5_6 = base.Columns["X802_C_Cos5_6"];
		this.dcX802_C_Spe5_1 = base.Columns["X802_C_Spe5_1"];
		this.dcX802_C_Spe5_2 = base.Columns["X802_C_Spe5_2"];
		this.dcX802_C_Spe5_3 = base.Columns["X802_C_Spe5_3"];
		this.dcX802_C_Spe5_4 = base.Columns["X802_C_Spe5_4"];
		this.dcX802_C_Spe5_5 = base.Columns["X802_C_Spe5_5"];
		this.dcX802_C_Spe5_6 = base.Columns["X802_C_Spe5_6"];
		this.dcX802_S25_c1Num = base.Columns["X802_S25_c1Num"];
		this.dcX802_S25_c2Imp = base.Columns["X802_S25_c2Imp"];
		this.dcX802_S25_c3Num = base.Columns["X802_S25_c3Num"];
		this.dcX802_S25_c4Imp = base.Columns["X802_S25_c4Imp"];
		this.dcX802_S26_c1Num = base.Columns["X802_S26_c1Num"];
		this.dcX802_S26_c2Imp = base.Columns["X802_S26_c2Imp"];
		this.dcX802_S26_c3Num = base.Columns["X802_S26_c3Num"];
		this.dcX802_S26_c4Imp = base.Columns["X802_S26_c4Imp"];
		this.dcX802_Filler04 = base.Columns["X802_Filler04"];
		this.dcX802_Filler05 = base.Columns["X802_Filler05"];
		this.dcX802_EsenteIva = base.Columns["X802_EsenteIva"];
		this.dcX802_VolAff = base.Columns["X802_VolAff"];
		this.dcX802_AltreOp = base.Columns["X802_AltreOp"];
		this.dcX802_G17_StudiB = base.Columns["X802_G17_StudiB"];
		this.dcX802_Iva = base.Columns["X802_Iva"];
		this.dcX802_SplitPayment = base.Columns["X802_SplitPayment"];
		this.dcX802_IvaDiCuiAnniPrec = base.Columns["X802_IvaDiCuiAnniPrec"];
		this.dcX802_IvaDiCuiAnnoCorr = base.Columns["X802_IvaDiCuiAnnoCorr"];
		this.dcX802_G19_StudiC = base.Columns["X802_G19_StudiC"];
		this.dcX802_AltraIva = base.Columns["X802_AltraIva"];
		this.dcX802_Filler06 = base.Columns["X802_Filler06"];
		this.dcX802_H_ValBeniStr = base.Columns["X802_H_ValBeniStr"];
		this.dcX802_Filler07 = base.Columns["X802_Filler07"];
		this.dcX802_E3Corr = base.Columns["X802_E3Corr"];
		this.dcX802_E10AQuoAmm1 = base.Columns["X802_E10AQuoAmm1"];
		this.dcX802_E10AQuoAmm2 = base.Columns["X802_E10AQuoAmm2"];
		this.dcX802_E11AltreSpese = base.Columns["X802_E11AltreSpese"];
		this.dcX802_E11MaggPers = base.Columns["X802_E11MaggPers"];
		this.dcX802_E11SpeseDip = base.Columns["X802_E11SpeseDip"];
			}
		}
    }
}
