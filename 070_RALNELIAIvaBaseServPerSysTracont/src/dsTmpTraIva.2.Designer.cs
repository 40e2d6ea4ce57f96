namespace RALNELIA.Iva.Base.Serv_PerSysTracont {
    using System;
    
    
    public partial class dsTmpTraIva : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        
        public partial class X802DatDataTable : global::Bridator.Framework.Base.Serv_DefBase.DataTableBase, global::System.Collections.IEnumerable {
            
            public global::System.Data.DataColumn X802_DBIVA2025TCOColumn {
                get {
                    return this.dcX802_DBIVA2025TCO;
                }
            }
            
            public global::System.Data.DataColumn X802_FLAGColumn {
                get {
                    return this.dcX802_FLAG;
                }
            }
            
            public global::System.Data.DataColumn X802_ChiaveColumn {
                get {
                    return this.dcX802_Chiave;
                }
            }
            
            public global::System.Data.DataColumn X802_CodFisColumn {
                get {
                    return this.dcX802_CodFis;
                }
            }
            
            public global::System.Data.DataColumn X802_SubInsColumn {
                get {
                    return this.dcX802_SubIns;
                }
            }
            
            public global::System.Data.DataColumn X802_TipoDichColumn {
                get {
                    return this.dcX802_TipoDich;
                }
            }
            
            public global::System.Data.DataColumn X802_SimulazioneColumn {
                get {
                    return this.dcX802_Simulazione;
                }
            }
            
            public global::System.Data.DataColumn X802_TipoAttColumn {
                get {
                    return this.dcX802_TipoAtt;
                }
            }
            
            public global::System.Data.DataColumn X802_PrgIntColumn {
                get {
                    return this.dcX802_PrgInt;
                }
            }
            
            public global::System.Data.DataColumn X802_PronStaColumn {
                get {
                    return this.dcX802_PronSta;
                }
            }
            
            public global::System.Data.DataColumn X802_BarAnaColumn {
                get {
                    return this.dcX802_BarAna;
                }
            }
            
            public global::System.Data.DataColumn X802_A1ParIvaColumn {
                get {
                    return this.dcX802_A1ParIva;
                }
            }
            
            public global::System.Data.DataColumn X802_DataFusColumn {
                get {
                    return this.dcX802_DataFus;
                }
            }
            
            public global::System.Data.DataColumn X802_A1BarColumn {
                get {
                    return this.dcX802_A1Bar;
                }
            }
            
            public global::System.Data.DataColumn X802_A1Bar2Column {
                get {
                    return this.dcX802_A1Bar2;
                }
            }
            
            public global::System.Data.DataColumn X802_A1CredColumn {
                get {
                    return this.dcX802_A1Cred;
                }
            }
            
            public global::System.Data.DataColumn X802_A1ParIva2Column {
                get {
                    return this.dcX802_A1ParIva2;
                }
            }
            
            public global::System.Data.DataColumn X802_A2CodificaColumn {
                get {
                    return this.dcX802_A2Codifica;
                }
            }
            
            public global::System.Data.DataColumn X802_A2DesAttColumn {
                get {
                    return this.dcX802_A2DesAtt;
                }
            }
            
            public global::System.Data.DataColumn X802_A3Column {
                get {
                    return this.dcX802_A3;
                }
            }
            
            public global::System.Data.DataColumn X802_A4c1Column {
                get {
                    return this.dcX802_A4c1;
                }
            }
            
            public global::System.Data.DataColumn X802_A4c2Column {
                get {
                    return this.dcX802_A4c2;
                }
            }
            
            public global::System.Data.DataColumn X802_A4ParIvaColumn {
                get {
                    return this.dcX802_A4ParIva;
                }
            }
            
            public global::System.Data.DataColumn X802_A5Acqc1Column {
                get {
                    return this.dcX802_A5Acqc1;
                }
            }
            
            public global::System.Data.DataColumn X802_A5Acqc2Column {
                get {
                    return this.dcX802_A5Acqc2;
                }
            }
            
            public global::System.Data.DataColumn X802_A5Serc1Column {
                get {
                    return this.dcX802_A5Serc1;
                }
            }
            
            public global::System.Data.DataColumn X802_A5Serc2Column {
                get {
                    return this.dcX802_A5Serc2;
                }
            }
            
            public global::System.Data.DataColumn X802_A10Column {
                get {
                    return this.dcX802_A10;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler07Column {
                get {
                    return this.dcX802_Filler07;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler08Column {
                get {
                    return this.dcX802_Filler08;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler09Column {
                get {
                    return this.dcX802_Filler09;
                }
            }
            
            public global::System.Data.DataColumn X802_A12AnnoColumn {
                get {
                    return this.dcX802_A12Anno;
                }
            }
            
            public global::System.Data.DataColumn X802_A12ImpColumn {
                get {
                    return this.dcX802_A12Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_A13Column {
                get {
                    return this.dcX802_A13;
                }
            }
            
            public global::System.Data.DataColumn X802_A14BarColumn {
                get {
                    return this.dcX802_A14Bar;
                }
            }
            
            public global::System.Data.DataColumn X802_A_TipoTrasColumn {
                get {
                    return this.dcX802_A_TipoTras;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_GGColumn {
                get {
                    return this.dcX802_Ac3_GG;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_BeniColumn {
                get {
                    return this.dcX802_Ac3_Beni;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_ImmColumn {
                get {
                    return this.dcX802_Ac3_Imm;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_ImmA10Column {
                get {
                    return this.dcX802_Ac3_ImmA10;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_ImmAbColumn {
                get {
                    return this.dcX802_Ac3_ImmAb;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_AltreColumn {
                get {
                    return this.dcX802_Ac3_Altre;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_ComuniColumn {
                get {
                    return this.dcX802_Ac3_Comuni;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_RicaviColumn {
                get {
                    return this.dcX802_Ac3_Ricavi;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_IncRimColumn {
                get {
                    return this.dcX802_Ac3_IncRim;
                }
            }
            
            public global::System.Data.DataColumn X802_Ac3_ProvColumn {
                get {
                    return this.dcX802_Ac3_Prov;
                }
            }
            
            public global::System.Data.DataColumn X802_A15Column {
                get {
                    return this.dcX802_A15;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler12Column {
                get {
                    return this.dcX802_Filler12;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler13Column {
                get {
                    return this.dcX802_Filler13;
                }
            }
            
            public global::System.Data.DataColumn X802_AttPrevColumn {
                get {
                    return this.dcX802_AttPrev;
                }
            }
            
            public global::System.Data.DataColumn X802_F32_StudiColumn {
                get {
                    return this.dcX802_F32_Studi;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler02Column {
                get {
                    return this.dcX802_Filler02;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler03Column {
                get {
                    return this.dcX802_Filler03;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler04Column {
                get {
                    return this.dcX802_Filler04;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler05Column {
                get {
                    return this.dcX802_Filler05;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler06Column {
                get {
                    return this.dcX802_Filler06;
                }
            }
            
            public global::System.Data.DataColumn X802_F35_StudiAColumn {
                get {
                    return this.dcX802_F35_StudiA;
                }
            }
            
            public global::System.Data.DataColumn X802_BarNoVGColumn {
                get {
                    return this.dcX802_BarNoVG;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC1Column {
                get {
                    return this.dcX802_GenC1;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC2Column {
                get {
                    return this.dcX802_GenC2;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC1Column {
                get {
                    return this.dcX802_FebC1;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC2Column {
                get {
                    return this.dcX802_FebC2;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC1Column {
                get {
                    return this.dcX802_MarC1;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC2Column {
                get {
                    return this.dcX802_MarC2;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC1Column {
                get {
                    return this.dcX802_AprC1;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC2Column {
                get {
                    return this.dcX802_AprC2;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC1Column {
                get {
                    return this.dcX802_MagC1;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC2Column {
                get {
                    return this.dcX802_MagC2;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC1Column {
                get {
                    return this.dcX802_GiuC1;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC2Column {
                get {
                    return this.dcX802_GiuC2;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC1Column {
                get {
                    return this.dcX802_LugC1;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC2Column {
                get {
                    return this.dcX802_LugC2;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC1Column {
                get {
                    return this.dcX802_AgoC1;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC2Column {
                get {
                    return this.dcX802_AgoC2;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC1Column {
                get {
                    return this.dcX802_SetC1;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC2Column {
                get {
                    return this.dcX802_SetC2;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC1Column {
                get {
                    return this.dcX802_OttC1;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC2Column {
                get {
                    return this.dcX802_OttC2;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC1Column {
                get {
                    return this.dcX802_NovC1;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC2Column {
                get {
                    return this.dcX802_NovC2;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC1Column {
                get {
                    return this.dcX802_DicC1;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC2Column {
                get {
                    return this.dcX802_DicC2;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC3Column {
                get {
                    return this.dcX802_GenC3;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC4Column {
                get {
                    return this.dcX802_GenC4;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC3Column {
                get {
                    return this.dcX802_FebC3;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC4Column {
                get {
                    return this.dcX802_FebC4;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC3Column {
                get {
                    return this.dcX802_MarC3;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC4Column {
                get {
                    return this.dcX802_MarC4;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC3Column {
                get {
                    return this.dcX802_AprC3;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC4Column {
                get {
                    return this.dcX802_AprC4;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC3Column {
                get {
                    return this.dcX802_MagC3;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC4Column {
                get {
                    return this.dcX802_MagC4;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC3Column {
                get {
                    return this.dcX802_GiuC3;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC4Column {
                get {
                    return this.dcX802_GiuC4;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC3Column {
                get {
                    return this.dcX802_LugC3;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC4Column {
                get {
                    return this.dcX802_LugC4;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC3Column {
                get {
                    return this.dcX802_AgoC3;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC4Column {
                get {
                    return this.dcX802_AgoC4;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC3Column {
                get {
                    return this.dcX802_SetC3;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC4Column {
                get {
                    return this.dcX802_SetC4;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC3Column {
                get {
                    return this.dcX802_OttC3;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC4Column {
                get {
                    return this.dcX802_OttC4;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC3Column {
                get {
                    return this.dcX802_NovC3;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC4Column {
                get {
                    return this.dcX802_NovC4;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC3Column {
                get {
                    return this.dcX802_DicC3;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC4Column {
                get {
                    return this.dcX802_DicC4;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC5Column {
                get {
                    return this.dcX802_GenC5;
                }
            }
            
            public global::System.Data.DataColumn X802_GenC6Column {
                get {
                    return this.dcX802_GenC6;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC5Column {
                get {
                    return this.dcX802_FebC5;
                }
            }
            
            public global::System.Data.DataColumn X802_FebC6Column {
                get {
                    return this.dcX802_FebC6;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC5Column {
                get {
                    return this.dcX802_MarC5;
                }
            }
            
            public global::System.Data.DataColumn X802_MarC6Column {
                get {
                    return this.dcX802_MarC6;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC5Column {
                get {
                    return this.dcX802_AprC5;
                }
            }
            
            public global::System.Data.DataColumn X802_AprC6Column {
                get {
                    return this.dcX802_AprC6;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC5Column {
                get {
                    return this.dcX802_MagC5;
                }
            }
            
            public global::System.Data.DataColumn X802_MagC6Column {
                get {
                    return this.dcX802_MagC6;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC5Column {
                get {
                    return this.dcX802_GiuC5;
                }
            }
            
            public global::System.Data.DataColumn X802_GiuC6Column {
                get {
                    return this.dcX802_GiuC6;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC5Column {
                get {
                    return this.dcX802_LugC5;
                }
            }
            
            public global::System.Data.DataColumn X802_LugC6Column {
                get {
                    return this.dcX802_LugC6;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC5Column {
                get {
                    return this.dcX802_AgoC5;
                }
            }
            
            public global::System.Data.DataColumn X802_AgoC6Column {
                get {
                    return this.dcX802_AgoC6;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC5Column {
                get {
                    return this.dcX802_SetC5;
                }
            }
            
            public global::System.Data.DataColumn X802_SetC6Column {
                get {
                    return this.dcX802_SetC6;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC5Column {
                get {
                    return this.dcX802_OttC5;
                }
            }
            
            public global::System.Data.DataColumn X802_OttC6Column {
                get {
                    return this.dcX802_OttC6;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC5Column {
                get {
                    return this.dcX802_NovC5;
                }
            }
            
            public global::System.Data.DataColumn X802_NovC6Column {
                get {
                    return this.dcX802_NovC6;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC5Column {
                get {
                    return this.dcX802_DicC5;
                }
            }
            
            public global::System.Data.DataColumn X802_DicC6Column {
                get {
                    return this.dcX802_DicC6;
                }
            }
            
            public global::System.Data.DataColumn X802_C14c1Column {
                get {
                    return this.dcX802_C14c1;
                }
            }
            
            public global::System.Data.DataColumn X802_C14SolareColumn {
                get {
                    return this.dcX802_C14Solare;
                }
            }
            
            public global::System.Data.DataColumn X802_C14MensileColumn {
                get {
                    return this.dcX802_C14Mensile;
                }
            }
            
            public global::System.Data.DataColumn X802_E1ImpColumn {
                get {
                    return this.dcX802_E1Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E2ImpColumn {
                get {
                    return this.dcX802_E2Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E4ImpColumn {
                get {
                    return this.dcX802_E4Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E5ImpColumn {
                get {
                    return this.dcX802_E5Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E6ImpColumn {
                get {
                    return this.dcX802_E6Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E7ImpColumn {
                get {
                    return this.dcX802_E7Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E8ImpColumn {
                get {
                    return this.dcX802_E8Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E9ImpColumn {
                get {
                    return this.dcX802_E9Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E10ImpColumn {
                get {
                    return this.dcX802_E10Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E11ImpColumn {
                get {
                    return this.dcX802_E11Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler18Column {
                get {
                    return this.dcX802_Filler18;
                }
            }
            
            public global::System.Data.DataColumn X802_E20InsColumn {
                get {
                    return this.dcX802_E20Ins;
                }
            }
            
            public global::System.Data.DataColumn X802_E21ImpColumn {
                get {
                    return this.dcX802_E21Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_E22InsColumn {
                get {
                    return this.dcX802_E22Ins;
                }
            }
            
            public global::System.Data.DataColumn X802_E23InsColumn {
                get {
                    return this.dcX802_E23Ins;
                }
            }
            
            public global::System.Data.DataColumn X802_E25ripColumn {
                get {
                    return this.dcX802_E25rip;
                }
            }
            
            public global::System.Data.DataColumn X802_E30Art8Column {
                get {
                    return this.dcX802_E30Art8;
                }
            }
            
            public global::System.Data.DataColumn X802_E30CessIntrColumn {
                get {
                    return this.dcX802_E30CessIntr;
                }
            }
            
            public global::System.Data.DataColumn X802_E30CessRSMColumn {
                get {
                    return this.dcX802_E30CessRSM;
                }
            }
            
            public global::System.Data.DataColumn X802_E30DivColumn {
                get {
                    return this.dcX802_E30Div;
                }
            }
            
            public global::System.Data.DataColumn X802_E31Column {
                get {
                    return this.dcX802_E31;
                }
            }
            
            public global::System.Data.DataColumn X802_E32InsColumn {
                get {
                    return this.dcX802_E32Ins;
                }
            }
            
            public global::System.Data.DataColumn X802_E33Column {
                get {
                    return this.dcX802_E33;
                }
            }
            
            public global::System.Data.DataColumn X802_E34OpNoSoggColumn {
                get {
                    return this.dcX802_E34OpNoSogg;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c2Column {
                get {
                    return this.dcX802_E35c2;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c3Column {
                get {
                    return this.dcX802_E35c3;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c4Column {
                get {
                    return this.dcX802_E35c4;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c5Column {
                get {
                    return this.dcX802_E35c5;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c6Column {
                get {
                    return this.dcX802_E35c6;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c7Column {
                get {
                    return this.dcX802_E35c7;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c8Column {
                get {
                    return this.dcX802_E35c8;
                }
            }
            
            public global::System.Data.DataColumn X802_E35c9Column {
                get {
                    return this.dcX802_E35c9;
                }
            }
            
            public global::System.Data.DataColumn X802_E36Column {
                get {
                    return this.dcX802_E36;
                }
            }
            
            public global::System.Data.DataColumn X802_E37Art32Column {
                get {
                    return this.dcX802_E37Art32;
                }
            }
            
            public global::System.Data.DataColumn X802_E37AltreColumn {
                get {
                    return this.dcX802_E37Altre;
                }
            }
            
            public global::System.Data.DataColumn X802_E38Column {
                get {
                    return this.dcX802_E38;
                }
            }
            
            public global::System.Data.DataColumn X802_E39Column {
                get {
                    return this.dcX802_E39;
                }
            }
            
            public global::System.Data.DataColumn X802_E40Column {
                get {
                    return this.dcX802_E40;
                }
            }
            
            public global::System.Data.DataColumn X802_F1ImpColumn {
                get {
                    return this.dcX802_F1Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F2ImpColumn {
                get {
                    return this.dcX802_F2Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F3ImpColumn {
                get {
                    return this.dcX802_F3Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F5ImpColumn {
                get {
                    return this.dcX802_F5Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F6ImpColumn {
                get {
                    return this.dcX802_F6Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F7ImpColumn {
                get {
                    return this.dcX802_F7Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F8ImpColumn {
                get {
                    return this.dcX802_F8Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F9ImpColumn {
                get {
                    return this.dcX802_F9Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F10ImpColumn {
                get {
                    return this.dcX802_F10Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F11ImpColumn {
                get {
                    return this.dcX802_F11Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F12ImpColumn {
                get {
                    return this.dcX802_F12Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_F13ImpColumn {
                get {
                    return this.dcX802_F13Imp;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler19Column {
                get {
                    return this.dcX802_Filler19;
                }
            }
            
            public global::System.Data.DataColumn X802_F17Column {
                get {
                    return this.dcX802_F17;
                }
            }
            
            public global::System.Data.DataColumn X802_F18InsColumn {
                get {
                    return this.dcX802_F18Ins;
                }
            }
            
            public global::System.Data.DataColumn X802_F18c2Column {
                get {
                    return this.dcX802_F18c2;
                }
            }
            
            public global::System.Data.DataColumn X802_F19c1ManColumn {
                get {
                    return this.dcX802_F19c1Man;
                }
            }
            
            public global::System.Data.DataColumn X802_F19c2ManColumn {
                get {
                    return this.dcX802_F19c2Man;
                }
            }
            
            public global::System.Data.DataColumn X802_F20Column {
                get {
                    return this.dcX802_F20;
                }
            }
            
            public global::System.Data.DataColumn X802_F21Column {
                get {
                    return this.dcX802_F21;
                }
            }
            
            public global::System.Data.DataColumn X802_F22Column {
                get {
                    return this.dcX802_F22;
                }
            }
            
            public global::System.Data.DataColumn X802_F23Art32Column {
                get {
                    return this.dcX802_F23Art32;
                }
            }
            
            public global::System.Data.DataColumn X802_F23AltrAcqColumn {
                get {
                    return this.dcX802_F23AltrAcq;
                }
            }
            
            public global::System.Data.DataColumn X802_F24Column {
                get {
                    return this.dcX802_F24;
                }
            }
            
            public global::System.Data.DataColumn X802_F26ripColumn {
                get {
                    return this.dcX802_F26rip;
                }
            }
            
            public global::System.Data.DataColumn X802_F28AcqRsmC1Column {
                get {
                    return this.dcX802_F28AcqRsmC1;
                }
            }
            
            public global::System.Data.DataColumn X802_F28AcqRsmC2Column {
                get {
                    return this.dcX802_F28AcqRsmC2;
                }
            }
            
            public global::System.Data.DataColumn X802_F29c1Column {
                get {
                    return this.dcX802_F29c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F29c2Column {
                get {
                    return this.dcX802_F29c2;
                }
            }
            
            public global::System.Data.DataColumn X802_F29c3Column {
                get {
                    return this.dcX802_F29c3;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler23Column {
                get {
                    return this.dcX802_Filler23;
                }
            }
            
            public global::System.Data.DataColumn X802_CalSez4Column {
                get {
                    return this.dcX802_CalSez4;
                }
            }
            
            public global::System.Data.DataColumn X802_CalSez5Column {
                get {
                    return this.dcX802_CalSez5;
                }
            }
            
            public global::System.Data.DataColumn X802_CalSez6Column {
                get {
                    return this.dcX802_CalSez6;
                }
            }
            
            public global::System.Data.DataColumn X802_CalSez7Column {
                get {
                    return this.dcX802_CalSez7;
                }
            }
            
            public global::System.Data.DataColumn X802_F31c1Column {
                get {
                    return this.dcX802_F31c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F31c2Column {
                get {
                    return this.dcX802_F31c2;
                }
            }
            
            public global::System.Data.DataColumn X802_F32Column {
                get {
                    return this.dcX802_F32;
                }
            }
            
            public global::System.Data.DataColumn X802_F33Column {
                get {
                    return this.dcX802_F33;
                }
            }
            
            public global::System.Data.DataColumn X802_F34OpEsentiEscColumn {
                get {
                    return this.dcX802_F34OpEsentiEsc;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c1Column {
                get {
                    return this.dcX802_F34c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c2Column {
                get {
                    return this.dcX802_F34c2;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c3Column {
                get {
                    return this.dcX802_F34c3;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c4Column {
                get {
                    return this.dcX802_F34c4;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c5Column {
                get {
                    return this.dcX802_F34c5;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c6Column {
                get {
                    return this.dcX802_F34c6;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c7Column {
                get {
                    return this.dcX802_F34c7;
                }
            }
            
            public global::System.Data.DataColumn X802_F34c8Column {
                get {
                    return this.dcX802_F34c8;
                }
            }
            
            public global::System.Data.DataColumn X802_F35Column {
                get {
                    return this.dcX802_F35;
                }
            }
            
            public global::System.Data.DataColumn X802_F36Column {
                get {
                    return this.dcX802_F36;
                }
            }
            
            public global::System.Data.DataColumn X802_RipDaVEColumn {
                get {
                    return this.dcX802_RipDaVE;
                }
            }
            
            public global::System.Data.DataColumn X802_F38c1Column {
                get {
                    return this.dcX802_F38c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F38c2Column {
                get {
                    return this.dcX802_F38c2;
                }
            }
            
            public global::System.Data.DataColumn X802_F39c1Column {
                get {
                    return this.dcX802_F39c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F40c1Column {
                get {
                    return this.dcX802_F40c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F42c1Column {
                get {
                    return this.dcX802_F42c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F43c1Column {
                get {
                    return this.dcX802_F43c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F44c1Column {
                get {
                    return this.dcX802_F44c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F45c1Column {
                get {
                    return this.dcX802_F45c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F46c1Column {
                get {
                    return this.dcX802_F46c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F47c1Column {
                get {
                    return this.dcX802_F47c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F48c1Column {
                get {
                    return this.dcX802_F48c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F49c1Column {
                get {
                    return this.dcX802_F49c1;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler20Column {
                get {
                    return this.dcX802_Filler20;
                }
            }
            
            public global::System.Data.DataColumn X802_F51IvaColumn {
                get {
                    return this.dcX802_F51Iva;
                }
            }
            
            public global::System.Data.DataColumn X802_F53Column {
                get {
                    return this.dcX802_F53;
                }
            }
            
            public global::System.Data.DataColumn X802_F54Column {
                get {
                    return this.dcX802_F54;
                }
            }
            
            public global::System.Data.DataColumn X802_F60Column {
                get {
                    return this.dcX802_F60;
                }
            }
            
            public global::System.Data.DataColumn X802_F60OpOccColumn {
                get {
                    return this.dcX802_F60OpOcc;
                }
            }
            
            public global::System.Data.DataColumn X802_F62c1Column {
                get {
                    return this.dcX802_F62c1;
                }
            }
            
            public global::System.Data.DataColumn X802_F62c2Column {
                get {
                    return this.dcX802_F62c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J1c1Column {
                get {
                    return this.dcX802_J1c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J1c2Column {
                get {
                    return this.dcX802_J1c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J2c1Column {
                get {
                    return this.dcX802_J2c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J2c2Column {
                get {
                    return this.dcX802_J2c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J3c1Column {
                get {
                    return this.dcX802_J3c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J3c2Column {
                get {
                    return this.dcX802_J3c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J4c1Column {
                get {
                    return this.dcX802_J4c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J4c2Column {
                get {
                    return this.dcX802_J4c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J5c1Column {
                get {
                    return this.dcX802_J5c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J5c2Column {
                get {
                    return this.dcX802_J5c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J6c1Column {
                get {
                    return this.dcX802_J6c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J6c2Column {
                get {
                    return this.dcX802_J6c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J7c1Column {
                get {
                    return this.dcX802_J7c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J7c2Column {
                get {
                    return this.dcX802_J7c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J8c1Column {
                get {
                    return this.dcX802_J8c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J8c2Column {
                get {
                    return this.dcX802_J8c2;
                }
            }
            
            public global::System.Data.DataColumn X802_Filler21Column {
                get {
                    return this.dcX802_Filler21;
                }
            }
            
            public global::System.Data.DataColumn X802_J9c1Column {
                get {
                    return this.dcX802_J9c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J9c2Column {
                get {
                    return this.dcX802_J9c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J10c1Column {
                get {
                    return this.dcX802_J10c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J10c2Column {
                get {
                    return this.dcX802_J10c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J11c1Column {
                get {
                    return this.dcX802_J11c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J11c2Column {
                get {
                    return this.dcX802_J11c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J12c1Column {
                get {
                    return this.dcX802_J12c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J12c2Column {
                get {
                    return this.dcX802_J12c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J13c1Column {
                get {
                    return this.dcX802_J13c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J13c2Column {
                get {
                    return this.dcX802_J13c2;
                }
            }
            
            public global::System.Data.DataColumn X802_J14c1Column {
                get {
                    return this.dcX802_J14c1;
                }
            }
            
            public global::System.Data.DataColumn X802_J14c2Column {
                get {
                    return this.dcX802_J14c2;
                }
            }
        }
    }
}
