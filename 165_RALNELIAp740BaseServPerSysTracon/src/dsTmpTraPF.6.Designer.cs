using System;

namespace RALNELIA.p740.Base.Serv_PerSysTracont
{
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : Bridator.Framework.Base.Serv_DefBase.DataSetBase { 
 
        public partial class X804RFRow : global::System.Data.DataRow {

            public decimal X804_VarDimVal14 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal14Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal14Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal14Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal15 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal15Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal15Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal15Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal24 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal24Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal24Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal25 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal25Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal25Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal25Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal31 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal31Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal31Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal31Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal32 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal32Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal32Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal32Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal34 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal34Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal34Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal34Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal40 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal40Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal40Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal40Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal47 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal47Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal47Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal47Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal50 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal50Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal50Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal50Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal53 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal53Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal53Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal53Column] = value;
                    }
                }
            }
            
            public decimal X804_Filler12 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler12Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_Filler12Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler12Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal55 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal55Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal55Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal55Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal56 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal56Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal56Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal56Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal57 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal57Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal57Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal57Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal58 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal58Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal58Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal58Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal59 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal59Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal59Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal59Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal60 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal60Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal60Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal60Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal61 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal61Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal61Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal61Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal62 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal62Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal62Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal62Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal63 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal63Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal63Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal63Column] = value;
                    }
                }
            }
            
            public decimal X804_Filler13 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_Filler13Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_Filler13Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_Filler13Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal67 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal67Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal67Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal67Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal68 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal68Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal68Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal68Column] = value;
                    }
                }
            }
            
            public decimal X804_VarDimVal69 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_VarDimVal69Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_VarDimVal69Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_VarDimVal69Column] = value;
                    }
                }
            }
            
            public decimal X804_ReddPart_c1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_ReddPart_c1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_ReddPart_c1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_ReddPart_c1Column] = value;
                    }
                }
            }
            
            public decimal X804_PerdPart_c1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_PerdPart_c1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_PerdPart_c1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_PerdPart_c1Column] = value;
                    }
                }
            }
            
            public decimal X804_ProvEse_c1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_ProvEse_c1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_ProvEse_c1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_ProvEse_c1Column] = value;
                    }
                }
            }
            
            public decimal X804_AV_CreFondC1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AV_CreFondC1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_AV_CreFondC1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AV_CreFondC1Column] = value;
                    }
                }
            }
            
            public decimal X804_AV_CreEsteroC1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AV_CreEsteroC1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_AV_CreEsteroC1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AV_CreEsteroC1Column] = value;
                    }
                }
            }
            
            public decimal X804_AV_CreAltriC1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AV_CreAltriC1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_AV_CreAltriC1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AV_CreAltriC1Column] = value;
                    }
                }
            }
            
            public decimal X804_F52c5Man {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_F52c5ManColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_F52c5ManColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_F52c5ManColumn] = value;
                    }
                }
            }
            
            public decimal X804_AV_RitC1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AV_RitC1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_AV_RitC1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AV_RitC1Column] = value;
                    }
                }
            }
            
            public decimal X804_AV_EccTrasC1 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(this[this.dtX804RF.X804_AV_EccTrasC1Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if ((decimal.Compare(value, 0) == 0)) {
                        this[this.dtX804RF.X804_AV_EccTrasC1Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX804RF.X804_AV_EccTrasC1Column] = value;
                    }
                }
            }
        }
    }
}
