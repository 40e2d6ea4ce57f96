namespace RALNELIA.Iva.Base.Serv_PerSysTracont {
    using System;
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    [global::System.Serializable()]
    [global::System.Diagnostics.DebuggerStepThrough()]
    public partial class dsTmpTraIva : Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        public partial class X802DatDataTable : Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            
            private global::System.Data.DataColumn dcX802_DBIVA2025TCO;
            
            private global::System.Data.DataColumn dcX802_FLAG;
            
            private global::System.Data.DataColumn dcX802_Chiave;
            
            private global::System.Data.DataColumn dcX802_CodFis;
            
            private global::System.Data.DataColumn dcX802_SubIns;
            
            private global::System.Data.DataColumn dcX802_TipoDich;
            
            private global::System.Data.DataColumn dcX802_Simulazione;
            
            private global::System.Data.DataColumn dcX802_TipoAtt;
            
            private global::System.Data.DataColumn dcX802_PrgInt;
            
            private global::System.Data.DataColumn dcX802_PronSta;
            
            private global::System.Data.DataColumn dcX802_BarAna;
            
            private global::System.Data.DataColumn dcX802_A1ParIva;
            
            private global::System.Data.DataColumn dcX802_DataFus;
            
            private global::System.Data.DataColumn dcX802_A1Bar;
            
            private global::System.Data.DataColumn dcX802_A1Bar2;
            
            private global::System.Data.DataColumn dcX802_A1Cred;
            
            private global::System.Data.DataColumn dcX802_A1ParIva2;
            
            private global::System.Data.DataColumn dcX802_A2Codifica;
            
            private global::System.Data.DataColumn dcX802_A2DesAtt;
            
            private global::System.Data.DataColumn dcX802_A3;
            
            private global::System.Data.DataColumn dcX802_A4c1;
            
            private global::System.Data.DataColumn dcX802_A4c2;
            
            private global::System.Data.DataColumn dcX802_A4ParIva;
            
            private global::System.Data.DataColumn dcX802_A5Acqc1;
            
            private global::System.Data.DataColumn dcX802_A5Acqc2;
            
            private global::System.Data.DataColumn dcX802_A5Serc1;
            
            private global::System.Data.DataColumn dcX802_A5Serc2;
            
            private global::System.Data.DataColumn dcX802_A10;
            
            private global::System.Data.DataColumn dcX802_Filler07;
            
            private global::System.Data.DataColumn dcX802_Filler08;
            
            private global::System.Data.DataColumn dcX802_Filler09;
            
            private global::System.Data.DataColumn dcX802_A12Anno;
            
            private global::System.Data.DataColumn dcX802_A12Imp;
            
            private global::System.Data.DataColumn dcX802_A13;
            
            private global::System.Data.DataColumn dcX802_A14Bar;
            
            private global::System.Data.DataColumn dcX802_A_TipoTras;
            
            private global::System.Data.DataColumn dcX802_Ac3_GG;
            
            private global::System.Data.DataColumn dcX802_Ac3_Beni;
            
            private global::System.Data.DataColumn dcX802_Ac3_Imm;
            
            private global::System.Data.DataColumn dcX802_Ac3_ImmA10;
            
            private global::System.Data.DataColumn dcX802_Ac3_ImmAb;
            
            private global::System.Data.DataColumn dcX802_Ac3_Altre;
            
            private global::System.Data.DataColumn dcX802_Ac3_Comuni;
            
            private global::System.Data.DataColumn dcX802_Ac3_Ricavi;
            
            private global::System.Data.DataColumn dcX802_Ac3_IncRim;
            
            private global::System.Data.DataColumn dcX802_Ac3_Prov;
            
            private global::System.Data.DataColumn dcX802_A15;
            
            private global::System.Data.DataColumn dcX802_Filler12;
            
            private global::System.Data.DataColumn dcX802_Filler13;
            
            private global::System.Data.DataColumn dcX802_AttPrev;
            
            private global::System.Data.DataColumn dcX802_F32_Studi;
            
            private global::System.Data.DataColumn dcX802_Filler02;
            
            private global::System.Data.DataColumn dcX802_Filler03;
            
            private global::System.Data.DataColumn dcX802_Filler04;
            
            private global::System.Data.DataColumn dcX802_Filler05;
            
            private global::System.Data.DataColumn dcX802_Filler06;
            
            private global::System.Data.DataColumn dcX802_F35_StudiA;
            
            private global::System.Data.DataColumn dcX802_BarNoVG;
            
            private global::System.Data.DataColumn dcX802_GenC1;
            
            private global::System.Data.DataColumn dcX802_GenC2;
            
            private global::System.Data.DataColumn dcX802_FebC1;
            
            private global::System.Data.DataColumn dcX802_FebC2;
            
            private global::System.Data.DataColumn dcX802_MarC1;
            
            private global::System.Data.DataColumn dcX802_MarC2;
            
            private global::System.Data.DataColumn dcX802_AprC1;
            
            private global::System.Data.DataColumn dcX802_AprC2;
            
            private global::System.Data.DataColumn dcX802_MagC1;
            
            private global::System.Data.DataColumn dcX802_MagC2;
            
            private global::System.Data.DataColumn dcX802_GiuC1;
            
            private global::System.Data.DataColumn dcX802_GiuC2;
            
            private global::System.Data.DataColumn dcX802_LugC1;
            
            private global::System.Data.DataColumn dcX802_LugC2;
            
            private global::System.Data.DataColumn dcX802_AgoC1;
            
            private global::System.Data.DataColumn dcX802_AgoC2;
            
            private global::System.Data.DataColumn dcX802_SetC1;
            
            private global::System.Data.DataColumn dcX802_SetC2;
            
            private global::System.Data.DataColumn dcX802_OttC1;
            
            private global::System.Data.DataColumn dcX802_OttC2;
            
            private global::System.Data.DataColumn dcX802_NovC1;
            
            private global::System.Data.DataColumn dcX802_NovC2;
            
            private global::System.Data.DataColumn dcX802_DicC1;
            
            private global::System.Data.DataColumn dcX802_DicC2;
            
            private global::System.Data.DataColumn dcX802_GenC3;
            
            private global::System.Data.DataColumn dcX802_GenC4;
            
            private global::System.Data.DataColumn dcX802_FebC3;
            
            private global::System.Data.DataColumn dcX802_FebC4;
            
            private global::System.Data.DataColumn dcX802_MarC3;
            
            private global::System.Data.DataColumn dcX802_MarC4;
            
            private global::System.Data.DataColumn dcX802_AprC3;
            
            private global::System.Data.DataColumn dcX802_AprC4;
            
            private global::System.Data.DataColumn dcX802_MagC3;
            
            private global::System.Data.DataColumn dcX802_MagC4;
            
            private global::System.Data.DataColumn dcX802_GiuC3;
            
            private global::System.Data.DataColumn dcX802_GiuC4;
            
            private global::System.Data.DataColumn dcX802_LugC3;
            
            private global::System.Data.DataColumn dcX802_LugC4;
            
            private global::System.Data.DataColumn dcX802_AgoC3;
            
            private global::System.Data.DataColumn dcX802_AgoC4;
            
            private global::System.Data.DataColumn dcX802_SetC3;
            
            private global::System.Data.DataColumn dcX802_SetC4;
            
            private global::System.Data.DataColumn dcX802_OttC3;
            
            private global::System.Data.DataColumn dcX802_OttC4;
            
            private global::System.Data.DataColumn dcX802_NovC3;
            
            private global::System.Data.DataColumn dcX802_NovC4;
            
            private global::System.Data.DataColumn dcX802_DicC3;
            
            private global::System.Data.DataColumn dcX802_DicC4;
            
            private global::System.Data.DataColumn dcX802_GenC5;
            
            private global::System.Data.DataColumn dcX802_GenC6;
            
            private global::System.Data.DataColumn dcX802_FebC5;
            
            private global::System.Data.DataColumn dcX802_FebC6;
            
            private global::System.Data.DataColumn dcX802_MarC5;
            
            private global::System.Data.DataColumn dcX802_MarC6;
            
            private global::System.Data.DataColumn dcX802_AprC5;
            
            private global::System.Data.DataColumn dcX802_AprC6;
            
            private global::System.Data.DataColumn dcX802_MagC5;
            
            private global::System.Data.DataColumn dcX802_MagC6;
            
            private global::System.Data.DataColumn dcX802_GiuC5;
            
            private global::System.Data.DataColumn dcX802_GiuC6;
            
            private global::System.Data.DataColumn dcX802_LugC5;
            
            private global::System.Data.DataColumn dcX802_LugC6;
            
            private global::System.Data.DataColumn dcX802_AgoC5;
            
            private global::System.Data.DataColumn dcX802_AgoC6;
            
            private global::System.Data.DataColumn dcX802_SetC5;
            
            private global::System.Data.DataColumn dcX802_SetC6;
            
            private global::System.Data.DataColumn dcX802_OttC5;
            
            private global::System.Data.DataColumn dcX802_OttC6;
            
            private global::System.Data.DataColumn dcX802_NovC5;
            
            private global::System.Data.DataColumn dcX802_NovC6;
            
            private global::System.Data.DataColumn dcX802_DicC5;
            
            private global::System.Data.DataColumn dcX802_DicC6;

            private global::System.Data.DataColumn dcX802_C14c1;

            private global::System.Data.DataColumn dcX802_C14Solare;

            private global::System.Data.DataColumn dcX802_C14Mensile;

            private global::System.Data.DataColumn dcX802_E1Imp;

            private global::System.Data.DataColumn dcX802_E2Imp;

            private global::System.Data.DataColumn dcX802_E4Imp;

            private global::System.Data.DataColumn dcX802_E5Imp;

            private global::System.Data.DataColumn dcX802_E6Imp;

            private global::System.Data.DataColumn dcX802_E7Imp;

            private global::System.Data.DataColumn dcX802_E8Imp;

            private global::System.Data.DataColumn dcX802_E9Imp;

            private global::System.Data.DataColumn dcX802_E10Imp;

            private global::System.Data.DataColumn dcX802_E11Imp;

            private global::System.Data.DataColumn dcX802_Filler18;

            private global::System.Data.DataColumn dcX802_E20Ins;

            private global::System.Data.DataColumn dcX802_E21Imp;

            private global::System.Data.DataColumn dcX802_E22Ins;

            private global::System.Data.DataColumn dcX802_E23Ins;

            private global::System.Data.DataColumn dcX802_E25rip;

            private global::System.Data.DataColumn dcX802_E30Art8;

            private global::System.Data.DataColumn dcX802_E30CessIntr;

            private global::System.Data.DataColumn dcX802_E30CessRSM;

            private global::System.Data.DataColumn dcX802_E30Div;

            private global::System.Data.DataColumn dcX802_E31;

            private global::System.Data.DataColumn dcX802_E32Ins;

            private global::System.Data.DataColumn dcX802_E33;

            private global::System.Data.DataColumn dcX802_E34OpNoSogg;

            private global::System.Data.DataColumn dcX802_E35c2;

            private global::System.Data.DataColumn dcX802_E35c3;

            private global::System.Data.DataColumn dcX802_E35c4;

            private global::System.Data.DataColumn dcX802_E35c5;

            private global::System.Data.DataColumn dcX802_E35c6;

            private global::System.Data.DataColumn dcX802_E35c7;

            private global::System.Data.DataColumn dcX802_E35c8;

            private global::System.Data.DataColumn dcX802_E35c9;

            private global::System.Data.DataColumn dcX802_E36;

            private global::System.Data.DataColumn dcX802_E37Art32;

            private global::System.Data.DataColumn dcX802_E37Altre;

            private global::System.Data.DataColumn dcX802_E38;

            private global::System.Data.DataColumn dcX802_E39;

            private global::System.Data.DataColumn dcX802_E40;

            private global::System.Data.DataColumn dcX802_F1Imp;

            private global::System.Data.DataColumn dcX802_F2Imp;

            private global::System.Data.DataColumn dcX802_F3Imp;

            private global::System.Data.DataColumn dcX802_F5Imp;

            private global::System.Data.DataColumn dcX802_F6Imp;

            private global::System.Data.DataColumn dcX802_F7Imp;

            private global::System.Data.DataColumn dcX802_F8Imp;

            private global::System.Data.DataColumn dcX802_F9Imp;

            private global::System.Data.DataColumn dcX802_F10Imp;

            private global::System.Data.DataColumn dcX802_F11Imp;

            private global::System.Data.DataColumn dcX802_F12Imp;

            private global::System.Data.DataColumn dcX802_F13Imp;

            private global::System.Data.DataColumn dcX802_Filler19;

            private global::System.Data.DataColumn dcX802_F17;

            private global::System.Data.DataColumn dcX802_F18Ins;

            private global::System.Data.DataColumn dcX802_F18c2;

            private global::System.Data.DataColumn dcX802_F19c1Man;

            private global::System.Data.DataColumn dcX802_F19c2Man;

            private global::System.Data.DataColumn dcX802_F20;

            private global::System.Data.DataColumn dcX802_F21;

            private global::System.Data.DataColumn dcX802_F22;

            private global::System.Data.DataColumn dcX802_F23Art32;

            private global::System.Data.DataColumn dcX802_F23AltrAcq;

            private global::System.Data.DataColumn dcX802_F24;

            private global::System.Data.DataColumn dcX802_F26rip;

            private global::System.Data.DataColumn dcX802_F28AcqRsmC1;

            private global::System.Data.DataColumn dcX802_F28AcqRsmC2;

            private global::System.Data.DataColumn dcX802_F29c1;

            private global::System.Data.DataColumn dcX802_F29c2;

            private global::System.Data.DataColumn dcX802_F29c3;

            private global::System.Data.DataColumn dcX802_Filler23;

            private global::System.Data.DataColumn dcX802_CalSez4;

            private global::System.Data.DataColumn dcX802_CalSez5;

            private global::System.Data.DataColumn dcX802_CalSez6;

            private global::System.Data.DataColumn dcX802_CalSez7;

            private global::System.Data.DataColumn dcX802_F31c1;

            private global::System.Data.DataColumn dcX802_F31c2;

            private global::System.Data.DataColumn dcX802_F32;

            private global::System.Data.DataColumn dcX802_F33;

            private global::System.Data.DataColumn dcX802_F34OpEsentiEsc;

            private global::System.Data.DataColumn dcX802_F34c1;

            private global::System.Data.DataColumn dcX802_F34c2;

            private global::System.Data.DataColumn dcX802_F34c3;

            private global::System.Data.DataColumn dcX802_F34c4;

            private global::System.Data.DataColumn dcX802_F34c5;

            private global::System.Data.DataColumn dcX802_F34c6;

            private global::System.Data.DataColumn dcX802_F34c7;

            private global::System.Data.DataColumn dcX802_F34c8;

            private global::System.Data.DataColumn dcX802_F35;

            private global::System.Data.DataColumn dcX802_F36;

            private global::System.Data.DataColumn dcX802_RipDaVE;

            private global::System.Data.DataColumn dcX802_F38c1;

            private global::System.Data.DataColumn dcX802_F38c2;

            private global::System.Data.DataColumn dcX802_F39c1;

            private global::System.Data.DataColumn dcX802_F40c1;

            private global::System.Data.DataColumn dcX802_F42c1;

            private global::System.Data.DataColumn dcX802_F43c1;

            private global::System.Data.DataColumn dcX802_F44c1;

            private global::System.Data.DataColumn dcX802_F45c1;

            private global::System.Data.DataColumn dcX802_F46c1;

            private global::System.Data.DataColumn dcX802_F47c1;

            private global::System.Data.DataColumn dcX802_F48c1;

            private global::System.Data.DataColumn dcX802_F49c1;

            private global::System.Data.DataColumn dcX802_Filler20;

            private global::System.Data.DataColumn dcX802_F51Iva;

            private global::System.Data.DataColumn dcX802_F53;

            private global::System.Data.DataColumn dcX802_F54;

            private global::System.Data.DataColumn dcX802_F60;

            private global::System.Data.DataColumn dcX802_F60OpOcc;

            private global::System.Data.DataColumn dcX802_F62c1;

            private global::System.Data.DataColumn dcX802_F62c2;

            private global::System.Data.DataColumn dcX802_J1c1;

            private global::System.Data.DataColumn dcX802_J1c2;

            private global::System.Data.DataColumn dcX802_J2c1;

            private global::System.Data.DataColumn dcX802_J2c2;

            private global::System.Data.DataColumn dcX802_J3c1;

            private global::System.Data.DataColumn dcX802_J3c2;

            private global::System.Data.DataColumn dcX802_J4c1;

            private global::System.Data.DataColumn dcX802_J4c2;

            private global::System.Data.DataColumn dcX802_J5c1;

            private global::System.Data.DataColumn dcX802_J5c2;

            private global::System.Data.DataColumn dcX802_J6c1;

            private global::System.Data.DataColumn dcX802_J6c2;

            private global::System.Data.DataColumn dcX802_J7c1;

            private global::System.Data.DataColumn dcX802_J7c2;

            private global::System.Data.DataColumn dcX802_J8c1;

            private global::System.Data.DataColumn dcX802_J8c2;

            private global::System.Data.DataColumn dcX802_Filler21;

            private global::System.Data.DataColumn dcX802_J9c1;

            private global::System.Data.DataColumn dcX802_J9c2;

            private global::System.Data.DataColumn dcX802_J10c1;

            private global::System.Data.DataColumn dcX802_J10c2;

            private global::System.Data.DataColumn dcX802_J11c1;

            private global::System.Data.DataColumn dcX802_J11c2;

            private global::System.Data.DataColumn dcX802_J12c1;

            private global::System.Data.DataColumn dcX802_J12c2;

            private global::System.Data.DataColumn dcX802_J13c1;

            private global::System.Data.DataColumn dcX802_J13c2;

            private global::System.Data.DataColumn dcX802_J14c1;

            private global::System.Data.DataColumn dcX802_J14c2;

            private global::System.Data.DataColumn dcX802_J15c1;

            private global::System.Data.DataColumn dcX802_J15c2;

            private global::System.Data.DataColumn dcX802_J16c1;

            private global::System.Data.DataColumn dcX802_J16c2;

            private global::System.Data.DataColumn dcX802_J17c1;

            private global::System.Data.DataColumn dcX802_J17c2;

            private global::System.Data.DataColumn dcX802_J18c1;

            private global::System.Data.DataColumn dcX802_J18c2;

            private global::System.Data.DataColumn dcX802_Gen_Crediti;

            private global::System.Data.DataColumn dcX802_Feb_Crediti;

            private global::System.Data.DataColumn dcX802_Mar_Crediti;

            private global::System.Data.DataColumn dcX802_I_Crediti;

            private global::System.Data.DataColumn dcX802_Apr_Crediti;

            private global::System.Data.DataColumn dcX802_Mag_Crediti;

            private global::System.Data.DataColumn dcX802_Giu_Crediti;

            private global::System.Data.DataColumn dcX802_II_Crediti;

            private global::System.Data.DataColumn dcX802_Lug_Crediti;

            private global::System.Data.DataColumn dcX802_Ago_Crediti;

            private global::System.Data.DataColumn dcX802_Set_Crediti;

            private global::System.Data.DataColumn dcX802_III_Crediti;

            private global::System.Data.DataColumn dcX802_Ott_Crediti;

            private global::System.Data.DataColumn dcX802_Nov_Crediti;

            private global::System.Data.DataColumn dcX802_Dic_Crediti;

            private global::System.Data.DataColumn dcX802_IV_Crediti;

            private global::System.Data.DataColumn dcX802_Gen_Debiti;

            private global::System.Data.DataColumn dcX802_Feb_Debiti;

            private global::System.Data.DataColumn dcX802_Mar_Debiti;

            private global::System.Data.DataColumn dcX802_I_Debiti;

            private global::System.Data.DataColumn dcX802_Apr_Debiti;

            private global::System.Data.DataColumn dcX802_Mag_Debiti;

            private global::System.Data.DataColumn dcX802_Giu_Debiti;

            private global::System.Data.DataColumn dcX802_II_Debiti;

            private global::System.Data.DataColumn dcX802_Lug_Debiti;

            private global::System.Data.DataColumn dcX802_Ago_Debiti;

            private global::System.Data.DataColumn dcX802_Set_Debiti;

            private global::System.Data.DataColumn dcX802_III_Debiti;

            private global::System.Data.DataColumn dcX802_Ott_Debiti;

            private global::System.Data.DataColumn dcX802_Nov_Debiti;

            private global::System.Data.DataColumn dcX802_Dic_Debiti;

            private global::System.Data.DataColumn dcX802_IV_Debiti;

            private global::System.Data.DataColumn dcX802_Filler01;

            private global::System.Data.DataColumn dcX802_AccDov;

            private global::System.Data.DataColumn dcX802_Metodo;

            private global::System.Data.DataColumn dcX802_VM1;

            private global::System.Data.DataColumn dcX802_VM2;

            private global::System.Data.DataColumn dcX802_VM3;

            private global::System.Data.DataColumn dcX802_VM4;

            private global::System.Data.DataColumn dcX802_VM5;

            private global::System.Data.DataColumn dcX802_VM6;

            private global::System.Data.DataColumn dcX802_VM7;

            private global::System.Data.DataColumn dcX802_VM8;

            private global::System.Data.DataColumn dcX802_VM9;

            private global::System.Data.DataColumn dcX802_VM10;

            private global::System.Data.DataColumn dcX802_VM11;

            private global::System.Data.DataColumn dcX802_VM12;

            private global::System.Data.DataColumn dcX802_K1ParIva;

            private global::System.Data.DataColumn dcX802_K1Mese;

            private global::System.Data.DataColumn dcX802_K1Denom;

            private global::System.Data.DataColumn dcX802_K1OpStra;

            private global::System.Data.DataColumn dcX802_K20;

            private global::System.Data.DataColumn dcX802_K21;

            private global::System.Data.DataColumn dcX802_K25;

            private global::System.Data.DataColumn dcX802_K26;

            private global::System.Data.DataColumn dcX802_K27;

            private global::System.Data.DataColumn dcX802_K28;

            private global::System.Data.DataColumn dcX802_K30;

            private global::System.Data.DataColumn dcX802_K31;

            private global::System.Data.DataColumn dcX802_K32;

            private global::System.Data.DataColumn dcX802_K33;

            private global::System.Data.DataColumn dcX802_K34;

            private global::System.Data.DataColumn dcX802_K35;

            private global::System.Data.DataColumn dcX802_K36;

            private global::System.Data.DataColumn dcX802_G1_1Cor;

            private global::System.Data.DataColumn dcX802_G1_1Cos;

            private global::System.Data.DataColumn dcX802_G1_2Cor;

            private global::System.Data.DataColumn dcX802_G1_2Cos;

            private global::System.Data.DataColumn dcX802_G1_3Cor;

            private global::System.Data.DataColumn dcX802_G1_3Cos;

            private global::System.Data.DataColumn dcX802_G1_4DiCui;

            private global::System.Data.DataColumn dcX802_G1_4DiCuiArt1;

            private global::System.Data.DataColumn dcX802_G1_6;

            private global::System.Data.DataColumn dcX802_G1_12;

            private global::System.Data.DataColumn dcX802_TipoReg;

            private global::System.Data.DataColumn dcX802_G2_1;

            private global::System.Data.DataColumn dcX802_G2_2Ali4;

            private global::System.Data.DataColumn dcX802_G2_2Ali10;

            private global::System.Data.DataColumn dcX802_G2_2Ali22;

            private global::System.Data.DataColumn dcX802_G2_3;

            private global::System.Data.DataColumn dcX802_G2_5;

            private global::System.Data.DataColumn dcX802_G2_5_DiCui;

            private global::System.Data.DataColumn dcX802_G2_5_DiCuiArt1;

            private global::System.Data.DataColumn dcX802_G2_10Ali4;

            private global::System.Data.DataColumn dcX802_G2_10Ali10;

            private global::System.Data.DataColumn dcX802_G2_10Ali22;

            private global::System.Data.DataColumn dcX802_G2_11;

            private global::System.Data.DataColumn dcX802_G2_12;

            private global::System.Data.DataColumn dcX802_G2_12_DiCui;

            private global::System.Data.DataColumn dcX802_G2_12_DiCuiArt1;

            private global::System.Data.DataColumn dcX802_G2_13;

            private global::System.Data.DataColumn dcX802_G2_16Ali4;

            private global::System.Data.DataColumn dcX802_G2_16Ali10;

            private global::System.Data.DataColumn dcX802_G2_16Ali22;

            private global::System.Data.DataColumn dcX802_G2_17;

            private global::System.Data.DataColumn dcX802_G2_20Ali4;

            private global::System.Data.DataColumn dcX802_G2_20Ali10;

            private global::System.Data.DataColumn dcX802_G2_20Ali22;

            private global::System.Data.DataColumn dcX802_G2_21;

            private global::System.Data.DataColumn dcX802_X1c1;

            private global::System.Data.DataColumn dcX802_X1c2;

            private global::System.Data.DataColumn dcX802_X1c3;

            private global::System.Data.DataColumn dcX802_X2c1;

            private global::System.Data.DataColumn dcX802_X2c2;

            private global::System.Data.DataColumn dcX802_X2c3;

            private global::System.Data.DataColumn dcX802_X3c1;

            private global::System.Data.DataColumn dcX802_X3c2;

            private global::System.Data.DataColumn dcX802_X3c3;

            private global::System.Data.DataColumn dcX802_X4c1;

            private global::System.Data.DataColumn dcX802_X4c2;

            private global::System.Data.DataColumn dcX802_X4c3;

            private global::System.Data.DataColumn dcX802_G2D_1;

            private global::System.Data.DataColumn dcX802_G2D_2;

            private global::System.Data.DataColumn dcX802_G2D_2_DiCui;

            private global::System.Data.DataColumn dcX802_G2D_2_DiCuiArt1;

            private global::System.Data.DataColumn dcX802_G2D_4_4;

            private global::System.Data.DataColumn dcX802_G2D_4_10;

            private global::System.Data.DataColumn dcX802_G2D_4_22;

            private global::System.Data.DataColumn dcX802_G2D_5;

            private global::System.Data.DataColumn dcX802_F_1;

            private global::System.Data.DataColumn dcX802_F_2;

            private global::System.Data.DataColumn dcX802_F_3;

            private global::System.Data.DataColumn dcX802_F_5_VarDetr;

            private global::System.Data.DataColumn dcX802_F_4Ac2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ac3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ac4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Bc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Bc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Bc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Cc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Cc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Cc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Dc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Dc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Dc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ec2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ec3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ec4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Fc1;

            private global::System.Data.DataColumn dcX802_F_4Fc2;

            private global::System.Data.DataColumn dcX802_F_4Fc3;

            private global::System.Data.DataColumn dcX802_F_4Fc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Fc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Fc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Gc1;

            private global::System.Data.DataColumn dcX802_F_4Gc2;

            private global::System.Data.DataColumn dcX802_F_4Gc3;

            private global::System.Data.DataColumn dcX802_F_4Gc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Gc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Gc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Hc1;

            private global::System.Data.DataColumn dcX802_F_4Hc2;

            private global::System.Data.DataColumn dcX802_F_4Hc3;

            private global::System.Data.DataColumn dcX802_F_4Hc2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Hc3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Hc4_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ic1;

            private global::System.Data.DataColumn dcX802_F_4Ic2;

            private global::System.Data.DataColumn dcX802_F_4Ic3;

            private global::System.Data.DataColumn dcX802_F_4Ic2_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ic3_Imm;

            private global::System.Data.DataColumn dcX802_F_4Ic4_Imm;

            private global::System.Data.DataColumn dcX802_F_4M;

            private global::System.Data.DataColumn dcX802_A3_1Imp;

            private global::System.Data.DataColumn dcX802_A3_2Imp;

            private global::System.Data.DataColumn dcX802_A3_3Imp;

            private global::System.Data.DataColumn dcX802_A3_4Imp;

            private global::System.Data.DataColumn dcX802_A3_6;

            private global::System.Data.DataColumn dcX802_A3_7;

            private global::System.Data.DataColumn dcX802_A3_8;

            private global::System.Data.DataColumn dcX802_A3_9;

            private global::System.Data.DataColumn dcX802_A3_10;

            private global::System.Data.DataColumn dcX802_A3_11;

            private global::System.Data.DataColumn dcX802_A3_11Ind;

            private global::System.Data.DataColumn dcX802_A3_13rip;

            private global::System.Data.DataColumn dcX802_A3_15Imp;

            private global::System.Data.DataColumn dcX802_A3_16Imp;

            private global::System.Data.DataColumn dcX802_A3_17Imp;

            private global::System.Data.DataColumn dcX802_A3_18Imp;

            private global::System.Data.DataColumn dcX802_A3_20;

            private global::System.Data.DataColumn dcX802_A3_21;

            private global::System.Data.DataColumn dcX802_A3_22;

            private global::System.Data.DataColumn dcX802_A3_23;

            private global::System.Data.DataColumn dcX802_A3_24;

            private global::System.Data.DataColumn dcX802_A3_24Ind;

            private global::System.Data.DataColumn dcX802_A3_26rip;

            private global::System.Data.DataColumn dcX802_L8;

            private global::System.Data.DataColumn dcX802_L9Altro;

            private global::System.Data.DataColumn dcX802_L20;

            private global::System.Data.DataColumn dcX802_L22;

            private global::System.Data.DataColumn dcX802_L23;

            private global::System.Data.DataColumn dcX802_L24;

            private global::System.Data.DataColumn dcX802_L26;

            private global::System.Data.DataColumn dcX802_L27;

            private global::System.Data.DataColumn dcX802_L28;

            private global::System.Data.DataColumn dcX802_L29;

            private global::System.Data.DataColumn dcX802_L34;

            private global::System.Data.DataColumn dcX802_L35;

            private global::System.Data.DataColumn dcX802_L40;

            private global::System.Data.DataColumn dcX802_X4;

            private global::System.Data.DataColumn dcX802_X4DiCui;

            private global::System.Data.DataColumn dcX802_X4Causale;

            private global::System.Data.DataColumn dcX802_X4ContrAmm;

            private global::System.Data.DataColumn dcX802_Filler11;

            private global::System.Data.DataColumn dcX802_Filler22;

            private global::System.Data.DataColumn dcX802_X4EsoneroGara;

            private global::System.Data.DataColumn dcX802_X4AttSoc;

            private global::System.Data.DataColumn dcX802_X4Interpello;

            private global::System.Data.DataColumn dcX802_X4Firma;

            private global::System.Data.DataColumn dcX802_X4a;

            private global::System.Data.DataColumn dcX802_X4b;

            private global::System.Data.DataColumn dcX802_X4c;

            private global::System.Data.DataColumn dcX802_NoCreIva;

            private global::System.Data.DataColumn dcX802_AcqBeniAmm;

            private global::System.Data.DataColumn dcX802_AcqBeniAmmImp;

            private global::System.Data.DataColumn dcX802_CesBeniAmmImp;

            private global::System.Data.DataColumn dcX802_OpEffNormaArt17;

            private global::System.Data.DataColumn dcX802_ImpBeniAmmAnnua;

            private global::System.Data.DataColumn dcX802_ImpBeniAmmPrec;

            private global::System.Data.DataColumn dcX802_ImpBeniStudi;

            private global::System.Data.DataColumn dcX802_OpNoSoggEstero;

            private global::System.Data.DataColumn dcX802_IvaOpNoImpPrec;

            private global::System.Data.DataColumn dcX802_R3;

            private global::System.Data.DataColumn dcX802_R4;

            private global::System.Data.DataColumn dcX802_RipVO;

            private global::System.Data.DataColumn dcX802_O1Opz1;

            private global::System.Data.DataColumn dcX802_O2Opz1;

            private global::System.Data.DataColumn dcX802_O2Rev2;

            private global::System.Data.DataColumn dcX802_O3Rin1;

            private global::System.Data.DataColumn dcX802_O3Rev2;

            private global::System.Data.DataColumn dcX802_O3Opz3;

            private global::System.Data.DataColumn dcX802_O3Rev4;

            private global::System.Data.DataColumn dcX802_O3Opz5;

            private global::System.Data.DataColumn dcX802_O3Rev6;

            private global::System.Data.DataColumn dcX802_O4Opz1;

            private global::System.Data.DataColumn dcX802_O4Rev2;

            private global::System.Data.DataColumn dcX802_O5Opz1;

            private global::System.Data.DataColumn dcX802_O5Rev2;

            private global::System.Data.DataColumn dcX802_O6Opz1;

            private global::System.Data.DataColumn dcX802_O6Rev2;

            private global::System.Data.DataColumn dcX802_O7Opz1;

            private global::System.Data.DataColumn dcX802_O7Rev2;

            private global::System.Data.DataColumn dcX802_O8Opz1;

            private global::System.Data.DataColumn dcX802_O8Rev2;

            private global::System.Data.DataColumn dcX802_O9Opz1;

            private global::System.Data.DataColumn dcX802_O9Opz2;

            private global::System.Data.DataColumn dcX802_O9Opz3;

            private global::System.Data.DataColumn dcX802_O9Rev4;

            private global::System.Data.DataColumn dcX802_O9Rev5;

            private global::System.Data.DataColumn dcX802_O10OpzBe;

            private global::System.Data.DataColumn dcX802_O10OpzDe;

            private global::System.Data.DataColumn dcX802_O10OpzDk;

            private global::System.Data.DataColumn dcX802_O10OpzEl;

            private global::System.Data.DataColumn dcX802_O10OpzEs;

            private global::System.Data.DataColumn dcX802_O10OpzFr;

            private global::System.Data.DataColumn dcX802_O10OpzXi;

            private global::System.Data.DataColumn dcX802_O10OpzIe;

            private global::System.Data.DataColumn dcX802_O10OpzLu;

            private global::System.Data.DataColumn dcX802_O10OpzNl;

            private global::System.Data.DataColumn dcX802_O10OpzPt;

            private global::System.Data.DataColumn dcX802_O10OpzSm;

            private global::System.Data.DataColumn dcX802_O10OpzAt;

            private global::System.Data.DataColumn dcX802_O10OpzFi;

            private global::System.Data.DataColumn dcX802_O10OpzSe;

            private global::System.Data.DataColumn dcX802_O10OpzCy;

            private global::System.Data.DataColumn dcX802_O10OpzEe;

            private global::System.Data.DataColumn dcX802_O10OpzLv;

            private global::System.Data.DataColumn dcX802_O10OpzLt;

            private global::System.Data.DataColumn dcX802_O10OpzMt;

            private global::System.Data.DataColumn dcX802_O10OpzPl;

            private global::System.Data.DataColumn dcX802_O10OpzCz;

            private global::System.Data.DataColumn dcX802_O10OpzSk;

            private global::System.Data.DataColumn dcX802_O10OpzSi;

            private global::System.Data.DataColumn dcX802_O10OpzHu;

            private global::System.Data.DataColumn dcX802_O10OpzBG;

            private global::System.Data.DataColumn dcX802_O10OpzRO;

            private global::System.Data.DataColumn dcX802_O10OpzHR;

            private global::System.Data.DataColumn dcX802_O11RevBe;

            private global::System.Data.DataColumn dcX802_O11RevDe;

            private global::System.Data.DataColumn dcX802_O11RevDk;

            private global::System.Data.DataColumn dcX802_O11RevEl;

            private global::System.Data.DataColumn dcX802_O11RevEs;

            private global::System.Data.DataColumn dcX802_O11RevFr;

            private global::System.Data.DataColumn dcX802_O11RevXi;

            private global::System.Data.DataColumn dcX802_O11RevIe;

            private global::System.Data.DataColumn dcX802_O11RevLu;

            private global::System.Data.DataColumn dcX802_O11RevNl;

            private global::System.Data.DataColumn dcX802_O11RevPt;

            private global::System.Data.DataColumn dcX802_O11RevSm;

            private global::System.Data.DataColumn dcX802_O11RevAt;

            private global::System.Data.DataColumn dcX802_O11RevFi;

            private global::System.Data.DataColumn dcX802_O11RevSe;

            private global::System.Data.DataColumn dcX802_O11RevCY;

            private global::System.Data.DataColumn dcX802_O11RevEE;

            private global::System.Data.DataColumn dcX802_O11RevLV;

            private global::System.Data.DataColumn dcX802_O11RevLT;

            private global::System.Data.DataColumn dcX802_O11RevMT;

            private global::System.Data.DataColumn dcX802_O11RevPL;

            private global::System.Data.DataColumn dcX802_O11RevCZ;

            private global::System.Data.DataColumn dcX802_O11RevSK;

            private global::System.Data.DataColumn dcX802_O11RevSI;

            private global::System.Data.DataColumn dcX802_O11RevHU;

            private global::System.Data.DataColumn dcX802_O11RevBG;

            private global::System.Data.DataColumn dcX802_O11RevRO;

            private global::System.Data.DataColumn dcX802_O11RevHR;

            private global::System.Data.DataColumn dcX802_O12Opz1;

            private global::System.Data.DataColumn dcX802_O12Rev2;

            private global::System.Data.DataColumn dcX802_O13Opz1;

            private global::System.Data.DataColumn dcX802_O13Opz2;

            private global::System.Data.DataColumn dcX802_O13Rev3;

            private global::System.Data.DataColumn dcX802_O13Opz4;

            private global::System.Data.DataColumn dcX802_O14Opz1;

            private global::System.Data.DataColumn dcX802_O14Rev2;

            private global::System.Data.DataColumn dcX802_O15Opz1;

            private global::System.Data.DataColumn dcX802_O15Rev2;

            private global::System.Data.DataColumn dcX802_O20Opz1;

            private global::System.Data.DataColumn dcX802_O20Rev2;

            private global::System.Data.DataColumn dcX802_O21Opz1;

            private global::System.Data.DataColumn dcX802_O21Rev2;

            private global::System.Data.DataColumn dcX802_O22Opz1;

            private global::System.Data.DataColumn dcX802_O22Rev2;

            private global::System.Data.DataColumn dcX802_O23Opz1;

            private global::System.Data.DataColumn dcX802_O23Rev2;

            private global::System.Data.DataColumn dcX802_O24Opz1;

            private global::System.Data.DataColumn dcX802_O24Rev2;

            private global::System.Data.DataColumn dcX802_O25Opz1;

            private global::System.Data.DataColumn dcX802_O25Rev2;

            private global::System.Data.DataColumn dcX802_O26Opz1;

            private global::System.Data.DataColumn dcX802_O30Opz1;

            private global::System.Data.DataColumn dcX802_O30Rev2;

            private global::System.Data.DataColumn dcX802_O31Opz1;

            private global::System.Data.DataColumn dcX802_O31Rev2;

            private global::System.Data.DataColumn dcX802_O32Opz1;

            private global::System.Data.DataColumn dcX802_O32Rev2;

            private global::System.Data.DataColumn dcX802_O33Opz1;

            private global::System.Data.DataColumn dcX802_O33Rev2;

            private global::System.Data.DataColumn dcX802_O34Opz1;

            private global::System.Data.DataColumn dcX802_O34Rev2;

            private global::System.Data.DataColumn dcX802_O40Opz1;

            private global::System.Data.DataColumn dcX802_O40Rev2;

            private global::System.Data.DataColumn dcX802_O50Opz1;

            private global::System.Data.DataColumn dcX802_O50Rev2;

            private global::System.Data.DataColumn dcX802_T1c3;

            private global::System.Data.DataColumn dcX802_T1c4;

            private global::System.Data.DataColumn dcX802_T2c1;

            private global::System.Data.DataColumn dcX802_T2c2;

            private global::System.Data.DataColumn dcX802_T3c1;

            private global::System.Data.DataColumn dcX802_T3c2;

            private global::System.Data.DataColumn dcX802_T4c1;

            private global::System.Data.DataColumn dcX802_T4c2;

            private global::System.Data.DataColumn dcX802_T5c1;

            private global::System.Data.DataColumn dcX802_T5c2;

            private global::System.Data.DataColumn dcX802_T6c1;

            private global::System.Data.DataColumn dcX802_T6c2;

            private global::System.Data.DataColumn dcX802_T7c1;

            private global::System.Data.DataColumn dcX802_T7c2;

            private global::System.Data.DataColumn dcX802_T8c1;

            private global::System.Data.DataColumn dcX802_T8c2;

            private global::System.Data.DataColumn dcX802_T9c1;

            private global::System.Data.DataColumn dcX802_T9c2;

            private global::System.Data.DataColumn dcX802_T10c1;

            private global::System.Data.DataColumn dcX802_T10c2;

            private global::System.Data.DataColumn dcX802_T11c1;

            private global::System.Data.DataColumn dcX802_T11c2;

            private global::System.Data.DataColumn dcX802_T12c1;

            private global::System.Data.DataColumn dcX802_T12c2;

            private global::System.Data.DataColumn dcX802_T13c1;

            private global::System.Data.DataColumn dcX802_T13c2;

            private global::System.Data.DataColumn dcX802_T14c1;

            private global::System.Data.DataColumn dcX802_T14c2;

            private global::System.Data.DataColumn dcX802_T15c1;

            private global::System.Data.DataColumn dcX802_T15c2;

            private global::System.Data.DataColumn dcX802_T16c1;

            private global::System.Data.DataColumn dcX802_T16c2;

            private global::System.Data.DataColumn dcX802_T17c1;

            private global::System.Data.DataColumn dcX802_T17c2;

            private global::System.Data.DataColumn dcX802_T18c1;

            private global::System.Data.DataColumn dcX802_T18c2;

            private global::System.Data.DataColumn dcX802_T19c1;

            private global::System.Data.DataColumn dcX802_T19c2;

            private global::System.Data.DataColumn dcX802_T20c1;

            private global::System.Data.DataColumn dcX802_T20c2;

            private global::System.Data.DataColumn dcX802_T21c1;

            private global::System.Data.DataColumn dcX802_T21c2;

            private global::System.Data.DataColumn dcX802_T22c1;

            private global::System.Data.DataColumn dcX802_T22c2;

            private global::System.Data.DataColumn dcX802_CampoSH;

            private global::System.Data.DataColumn dcX802_A11;

            private global::System.Data.DataColumn dcX802_X2DiCui;

            private global::System.Data.DataColumn dcX802_O34Rev3;

            private global::System.Data.DataColumn dcX802_Filler25;

            private global::System.Data.DataColumn dcX802_E3Imp;

            private global::System.Data.DataColumn dcX802_F4Imp;

            private global::System.Data.DataColumn dcX802_Filler10;

            private global::System.Data.DataColumn dcX802_CalSez9;

            private global::System.Data.DataColumn dcX802_F41c1;

            private global::System.Data.DataColumn dcX802_O35Opz1;

            private global::System.Data.DataColumn dcX802_Filler24;

            private global::System.Data.DataColumn dcX802_O16OpzBe;

            private global::System.Data.DataColumn dcX802_O16OpzDe;

            private global::System.Data.DataColumn dcX802_O16OpzDk;

            private global::System.Data.DataColumn dcX802_O16OpzEl;

            private global::System.Data.DataColumn dcX802_O16OpzEs;

            private global::System.Data.DataColumn dcX802_O16OpzFr;

            private global::System.Data.DataColumn dcX802_Filler14;

            private global::System.Data.DataColumn dcX802_O16OpzIe;

            private global::System.Data.DataColumn dcX802_O16OpzLu;

            private global::System.Data.DataColumn dcX802_O16OpzNl;

            private global::System.Data.DataColumn dcX802_O16OpzPt;

            private global::System.Data.DataColumn dcX802_Filler15;

            private global::System.Data.DataColumn dcX802_O16OpzAt;

            private global::System.Data.DataColumn dcX802_O16OpzFi;

            private global::System.Data.DataColumn dcX802_O16OpzSe;

            private global::System.Data.DataColumn dcX802_O16OpzCy;

            private global::System.Data.DataColumn dcX802_O16OpzEe;

            private global::System.Data.DataColumn dcX802_O16OpzLv;

            private global::System.Data.DataColumn dcX802_O16OpzLt;

            private global::System.Data.DataColumn dcX802_O16OpzMt;

            private global::System.Data.DataColumn dcX802_O16OpzPl;

            private global::System.Data.DataColumn dcX802_O16OpzCz;

            private global::System.Data.DataColumn dcX802_O16OpzSk;

            private global::System.Data.DataColumn dcX802_O16OpzSi;

            private global::System.Data.DataColumn dcX802_O16OpzHu;

            private global::System.Data.DataColumn dcX802_O16OpzBG;

            private global::System.Data.DataColumn dcX802_O16OpzRO;

            private global::System.Data.DataColumn dcX802_O16OpzHR;

            private global::System.Data.DataColumn dcX802_O26Rev2;

            private global::System.Data.DataColumn dcX802_O36Opz1;

            private global::System.Data.DataColumn dcX802_VersAccTrasf;

            private global::System.Data.DataColumn dcX802_X4ImpArt17ter_daCont;

            private global::System.Data.DataColumn dcX802_CalSez10;

            private global::System.Data.DataColumn dcX802_Filler16;

            private global::System.Data.DataColumn dcX802_Filler17;

            private global::System.Data.DataColumn dcX802_O17RevBe;

            private global::System.Data.DataColumn dcX802_O17RevDe;

            private global::System.Data.DataColumn dcX802_O17RevDk;

            private global::System.Data.DataColumn dcX802_O17RevEl;

            private global::System.Data.DataColumn dcX802_O17RevEs;

            private global::System.Data.DataColumn dcX802_O17RevFr;

            private global::System.Data.DataColumn dcX802_O17RevIe;

            private global::System.Data.DataColumn dcX802_O17RevLu;

            private global::System.Data.DataColumn dcX802_O17RevNl;

            private global::System.Data.DataColumn dcX802_O17RevPt;

            private global::System.Data.DataColumn dcX802_O17RevAt;

            private global::System.Data.DataColumn dcX802_O17RevFi;

            private global::System.Data.DataColumn dcX802_O17RevSe;

            private global::System.Data.DataColumn dcX802_O17RevCy;

            private global::System.Data.DataColumn dcX802_O17RevEe;

            private global::System.Data.DataColumn dcX802_O17RevLv;

            private global::System.Data.DataColumn dcX802_O17RevLt;

            private global::System.Data.DataColumn dcX802_O17RevMt;

            private global::System.Data.DataColumn dcX802_O17RevPl;

            private global::System.Data.DataColumn dcX802_O17RevCz;

            private global::System.Data.DataColumn dcX802_O17RevSk;

            private global::System.Data.DataColumn dcX802_O17RevSi;

            private global::System.Data.DataColumn dcX802_O17RevHu;

            private global::System.Data.DataColumn dcX802_O17RevBG;

            private global::System.Data.DataColumn dcX802_O17RevRO;

            private global::System.Data.DataColumn dcX802_O17RevHR;

            private global::System.Data.DataColumn dcX802_O35Rev2;

            private global::System.Data.DataColumn dcX802_F24_Studi;

            private global::System.Data.DataColumn dcX802_F25_Studi_c1;

            private global::System.Data.DataColumn dcX802_F25_Studi_c2;

            private global::System.Data.DataColumn dcX802_F25_Studi_c3;

            private global::System.Data.DataColumn dcX802_F26_Studi;

            private global::System.Data.DataColumn dcX802_F27_Studi;

            private global::System.Data.DataColumn dcX802_F29c4Man;

            private global::System.Data.DataColumn dcX802_O36Rev2;

            private global::System.Data.DataColumn dcX802_O18Opz1;

            private global::System.Data.DataColumn dcX802_O27Opz1;
        }
    }
}
