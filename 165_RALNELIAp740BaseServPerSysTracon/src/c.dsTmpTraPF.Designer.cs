#pragma warning disable 1591

namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : global::Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        public partial class X803RGRow : global::System.Data.DataRow {
            
            public decimal X803_VarAumVal25 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarAumVal25Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarAumVal25Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarAumVal25Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal30 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal30Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal30Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal30Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal41 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal41Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal41Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal41Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal42 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal42Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal42Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal42Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal43 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal43Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal43Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal43Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal44 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal44Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal44Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal44Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal45 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal45Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal45Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal45Column] = value;
                    }
                }
            }
            
            public decimal X803_Documentazione {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_DocumentazioneColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_DocumentazioneColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_DocumentazioneColumn] = value;
                    }
                }
            }
            
            public decimal X803_NaviRegrInt {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_NaviRegrIntColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_NaviRegrIntColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_NaviRegrIntColumn] = value;
                    }
                }
            }
            
            public decimal X803_RicVendPrest {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_RicVendPrestColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_RicVendPrestColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_RicVendPrestColumn] = value;
                    }
                }
            }
            
            public decimal X803_AltriRicProv {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_AltriRicProvColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_AltriRicProvColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_AltriRicProvColumn] = value;
                    }
                }
            }
            
            public decimal X803_Filler09 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler09Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler09Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler09Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler10 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler10Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler10Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler10Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler20 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler20Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler20Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler20Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal47 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal47Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal47Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal47Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler11 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler11Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler11Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler11Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler12 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler12Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler12Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler12Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler13 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler13Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler13Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler13Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler17 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler17Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler17Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler17Column] = value;
                    }
                }
            }
            
            public decimal X803_Filler18 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_Filler18Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_Filler18Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_Filler18Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal49 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal49Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal49Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal49Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal50 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal50Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal50Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal50Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal53 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal53Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal53Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal53Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal54 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal54Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal54Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal54Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal55 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal55Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal55Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal55Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal56 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal56Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal56Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal56Column] = value;
                    }
                }
            }
            
            public decimal X803_VarDimVal57 {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_VarDimVal57Column]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_VarDimVal57Column] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_VarDimVal57Column] = value;
                    }
                }
            }
            
            public decimal X803_NaviCrociera {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_NaviCrocieraColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_NaviCrocieraColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_NaviCrocieraColumn] = value;
                    }
                }
            }
            
            public decimal X803_ReddAttTrasf {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_ReddAttTrasfColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_ReddAttTrasfColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_ReddAttTrasfColumn] = value;
                    }
                }
            }
            
            public decimal X803_ImpTassDed {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_ImpTassDedColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_ImpTassDedColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_ImpTassDedColumn] = value;
                    }
                }
            }
            
            public decimal X803_ContrQuotDed {
                get {
                    try {
                        return global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDecimal(base[this.dtX803RG.X803_ContrQuotDedColumn]);
                    }
                    catch (global::System.InvalidCastException e) {
                        return 0;
                    }
                }
                set {
                    if (((decimal)(value) == decimal.Zero)) {
                        base[this.dtX803RG.X803_ContrQuotDedColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        base[this.dtX803RG.X803_ContrQuotDedColumn] = value;
                    }
                }
            }
        }
    }
}

#pragma warning restore 1591
