#pragma warning disable 1591

namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class X803RGRow : global::System.Data.DataRow {
            
            private X803RGDataTable dtX803RG;

			
			public decimal X803_PerdCreditiDed {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_PerdCreditiDedColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_PerdCreditiDedColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_PerdCreditiDedColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_RivGiornaliCanc {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_RivGiornaliCancColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_RivGiornaliCancColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_RivGiornaliCancColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_SpPromozionali {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_SpPromozionaliColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_SpPromozionaliColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_SpPromozionaliColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_CompNegTrasf {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_CompNegTrasfColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_CompNegTrasfColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_CompNegTrasfColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_MinConvProd {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_MinConvProdColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_MinConvProdColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_MinConvProdColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_ImposteTasse {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_ImposteTasseColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_ImposteTasseColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_ImposteTasseColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_OneriDivGest {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_OneriDivGestColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_OneriDivGestColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_OneriDivGestColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_AltriCompNeg {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_AltriCompNegColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_AltriCompNegColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_AltriCompNegColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal02 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal02Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal02Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal02Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal04 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal04Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal04Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal04Column] = value;
						}
                    }
            }
            
			
			public decimal X803_Filler23 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_Filler23Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_Filler23Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_Filler23Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal12 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal12Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal12Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal12Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal20 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal20Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal20Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal20Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal22 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal22Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal22Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal22Column] = value;
						}
                    }
            }
            
			
			public decimal X803_ImuDed {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_ImuDedColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_ImuDedColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_ImuDedColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal26 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal26Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal26Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal26Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal27 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal27Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal27Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal27Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal28 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal28Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal28Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal28Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal29 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal29Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal29Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal29Column] = value;
						}
                    }
            }
            
			
			public decimal X803_Filler15 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_Filler15Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_Filler15Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_Filler15Column] = value;
						}
                    }
            }
            
			
			public decimal X803_Filler16 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_Filler16Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_Filler16Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_Filler16Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal34 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal34Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal34Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal34Column] = value;
						}
                    }
            }
            
			
			public decimal X803_Filler19 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_Filler19Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_Filler19Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_Filler19Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal36 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal36Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal36Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal36Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal37 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal37Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal37Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal37Column] = value;
						}
                    }
            }
            
			
			public decimal X803_VarDimVal38 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_VarDimVal38Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_VarDimVal38Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_VarDimVal38Column] = value;
						}
                    }
            }
            
			
			public decimal X803_BonusCap {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_BonusCapColumn]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_BonusCapColumn] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_BonusCapColumn] = value;
						}
                    }
            }
            
			
			public decimal X803_PatentBox_c2 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_PatentBox_c2Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_PatentBox_c2Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_PatentBox_c2Column] = value;
						}
                    }
            }
            
			
			public decimal X803_EsNaviPescaC3 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_EsNaviPescaC3Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_EsNaviPescaC3Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_EsNaviPescaC3Column] = value;
						}
                    }
            }
            
			
			public decimal X803_ReddPart_c1 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_ReddPart_c1Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_ReddPart_c1Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_ReddPart_c1Column] = value;
						}
                    }
            }
            
			
			public decimal X803_PerdPart_c1 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_PerdPart_c1Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_PerdPart_c1Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_PerdPart_c1Column] = value;
						}
                    }
            }
            
			
			public decimal X803_ProvEse_c1 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_ProvEse_c1Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_ProvEse_c1Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_ProvEse_c1Column] = value;
						}
                    }
            }
            
			
			public decimal X803_Filler21 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_Filler21Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_Filler21Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_Filler21Column] = value;
						}
                    }
            }
            
			
			public decimal X803_AV_CreFondC1 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_AV_CreFondC1Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_AV_CreFondC1Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_AV_CreFondC1Column] = value;
						}
                    }
            }
            
			
			public decimal X803_AV_CreEsteroC1 {
					get {
						decimal ret;
						try {
							ret = ((decimal)(this[this.dtX803RG.X803_AV_CreEsteroC1Column]));
						} catch (global::System.InvalidCastException) {
							ret = 0;                        }                        return ret;
                    }
					set {
						if ((value == 0)) {
							this[this.dtX803RG.X803_AV_CreEsteroC1Column] = global::System.Convert.DBNull;
						}
						else {
							this[this.dtX803RG.X803_AV_CreEsteroC1Column] = value;
						}
                    }
            }
        }
    }
}

#pragma warning restore 1591
