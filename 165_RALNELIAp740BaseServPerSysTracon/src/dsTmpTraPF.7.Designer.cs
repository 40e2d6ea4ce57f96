namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    using System;
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        public partial class X804RFRow : global::System.Data.DataRow {
            
            /// <summary>
            ///Gets or sets the Ricavi_Lett_F value.
            ///</summary>
            public decimal X804_RicaviLettF {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RicaviLettFColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RicaviLettFColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RicaviLettFColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altri_Prov_Ric value.
            ///</summary>
            public decimal X804_AltriProvRic {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltriProvRicColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltriProvRicColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltriProvRicColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Incr_Lav_Int value.
            ///</summary>
            public decimal X804_IncrLavInt {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_IncrLavIntColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_IncrLavIntColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_IncrLavIntColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altri_Comp_Pos_Imp value.
            ///</summary>
            public decimal X804_AltriCompPosImp {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltriCompPosImpColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltriCompPosImpColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltriCompPosImpColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_02 value.
            ///</summary>
            public decimal X804_Filler02 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler02Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler02Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler02Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_03 value.
            ///</summary>
            public decimal X804_Filler03 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler03Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler03Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler03Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Es_Ini_Opere value.
            ///</summary>
            public decimal X804_EsIniOpere {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_EsIniOpereColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_EsIniOpereColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_EsIniOpereColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_04 value.
            ///</summary>
            public decimal X804_Filler04 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler04Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler04Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler04Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Rim_Fin_Opere value.
            ///</summary>
            public decimal X804_RimFinOpere {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RimFinOpereColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RimFinOpereColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RimFinOpereColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Ric_Aggio_Fisso value.
            ///</summary>
            public decimal X804_RicAggioFisso {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RicAggioFissoColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RicAggioFissoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RicAggioFissoColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Es_Ini_Agg_Fisso value.
            ///</summary>
            public decimal X804_EsIniAggFisso {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_EsIniAggFissoColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_EsIniAggFissoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_EsIniAggFissoColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Rim_Fin_Agg_Fisso value.
            ///</summary>
            public decimal X804_RimFinAggFisso {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RimFinAggFissoColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RimFinAggFissoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RimFinAggFissoColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Costi_Agg_Fisso value.
            ///</summary>
            public decimal X804_CostiAggFisso {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_CostiAggFissoColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_CostiAggFissoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_CostiAggFissoColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Beni_Distr_Aggio value.
            ///</summary>
            public decimal X804_BeniDistrAggio {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_BeniDistrAggioColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_BeniDistrAggioColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_BeniDistrAggioColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Es_Ini_Merci_Tot value.
            ///</summary>
            public decimal X804_EsIniMerci_Tot {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_EsIniMerci_TotColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_EsIniMerci_TotColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_EsIniMerci_TotColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Es_Ini_Merci_Min value.
            ///</summary>
            public decimal X804_EsIniMerci_Min {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_EsIniMerci_MinColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_EsIniMerci_MinColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_EsIniMerci_MinColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Rim_Fin_Merci_Tot value.
            ///</summary>
            public decimal X804_RimFinMerci_Tot {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RimFinMerci_TotColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RimFinMerci_TotColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RimFinMerci_TotColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Rim_Fin_Merci_Min value.
            ///</summary>
            public decimal X804_RimFinMerci_Min {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_RimFinMerci_MinColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_RimFinMerci_MinColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_RimFinMerci_MinColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Costi_Mat_Prime value.
            ///</summary>
            public decimal X804_CostiMatPrime {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_CostiMatPrimeColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_CostiMatPrimeColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_CostiMatPrimeColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Costi_Prod_Serv value.
            ///</summary>
            public decimal X804_CostiProdServ {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_CostiProdServColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_CostiProdServColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_CostiProdServColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_05 value.
            ///</summary>
            public decimal X804_Filler05 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler05Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler05Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler05Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altri_Costi_Serv value.
            ///</summary>
            public decimal X804_AltriCostiServ {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltriCostiServColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltriCostiServColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltriCostiServColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Leasing_Beni_Mob value.
            ///</summary>
            public decimal X804_LeasingBeniMob {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_LeasingBeniMobColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_LeasingBeniMobColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_LeasingBeniMobColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the God_B_Mob_No_Fin value.
            ///</summary>
            public decimal X804_GodBMobNoFin {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_GodBMobNoFinColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_GodBMobNoFinColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_GodBMobNoFinColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Canoni_B_Strum value.
            ///</summary>
            public decimal X804_CanoniB_Strum {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_CanoniB_StrumColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_CanoniB_StrumColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_CanoniB_StrumColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_06 value.
            ///</summary>
            public decimal X804_Filler06 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler06Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler06Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler06Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altri_Costi_God_Beni value.
            ///</summary>
            public decimal X804_AltriCostiGodBeni {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltriCostiGodBeniColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltriCostiGodBeniColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltriCostiGodBeniColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altre_Sp_Prof_Est value.
            ///</summary>
            public decimal X804_AltreSpProfEst {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltreSpProfEstColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltreSpProfEstColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltreSpProfEstColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Filler_07 value.
            ///</summary>
            public decimal X804_Filler07 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler07Column]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_Filler07Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler07Column] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altre_Sp_Co_Co_Co value.
            ///</summary>
            public decimal X804_AltreSpCoCoCo {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltreSpCoCoCoColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltreSpCoCoCoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltreSpCoCoCoColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altre_Sp_Lav_Dip value.
            ///</summary>
            public decimal X804_AltreSpLavDip {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltreSpLavDipColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltreSpLavDipColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltreSpLavDipColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Amm_Beni_Strum value.
            ///</summary>
            public decimal X804_AmmBeniStrum {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AmmBeniStrumColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AmmBeniStrumColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AmmBeniStrumColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Sp_Beni_516_Euro value.
            ///</summary>
            public decimal X804_SpBeni516Euro {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_SpBeni516EuroColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_SpBeni516EuroColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_SpBeni516EuroColumn] = value;
                    }
                }
            }
            
            /// <summary>
            ///Gets or sets the Altre_Quote_Amm value.
            ///</summary>
            public decimal X804_AltreQuoteAmm {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AltreQuoteAmmColumn]);
                    }
                    catch (global::System.InvalidCastException) {
                        return ((decimal)(0));
                    }
                }
                set {
                    if ((value == 0)) {
                        this[this.dtX804RF.X804_AltreQuoteAmmColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AltreQuoteAmmColumn] = value;
                    }
                }
            }
        }
    }
}
#pragma warning restore 1591
