namespace RALNELIA.p740.Base.Serv_PerSysTracont {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class dsTmpTraPF : Bridator.Framework.Base.Serv_DefBase.DataSetBase {
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class X813AccRow : global::System.Data.DataRow {
            
            public decimal X813_Filler05 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler05Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler05Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler05Column] = value;
                    }
                }
            }
            
            public decimal X813_Filler06 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler06Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler06Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler06Column] = value;
                    }
                }
            }
            
            public decimal X813_Filler07 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler07Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler07Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler07Column] = value;
                    }
                }
            }
            
            public decimal X813_Filler08 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler08Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler08Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler08Column] = value;
                    }
                }
            }
            
            public decimal X813_IVS_Old_IRata {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_IVS_Old_IRataColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_IVS_Old_IRataColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_IVS_Old_IRataColumn] = value;
                    }
                }
            }
            
            public decimal X813_IVS_Old_IIRata {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_IVS_Old_IIRataColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_IVS_Old_IIRataColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_IVS_Old_IIRataColumn] = value;
                    }
                }
            }
            
            public decimal X813_CredAnnoPrecF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CredAnnoPrecF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CredAnnoPrecF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CredAnnoPrecF24Column] = value;
                    }
                }
            }
            
            public decimal X813_Old_CrePrecComp {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Old_CrePrecCompColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Old_CrePrecCompColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Old_CrePrecCompColumn] = value;
                    }
                }
            }
            
            public decimal X813_CLP_R1_IAcc {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CLP_R1_IAccColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CLP_R1_IAccColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CLP_R1_IAccColumn] = value;
                    }
                }
            }
            
            public decimal X813_CLP_R1_IIAcc {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CLP_R1_IIAccColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CLP_R1_IIAccColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CLP_R1_IIAccColumn] = value;
                    }
                }
            }
            
            public decimal X813_EccVerF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_EccVerF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_EccVerF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_EccVerF24Column] = value;
                    }
                }
            }
            
            public decimal X813_IAcc_LM {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_IAcc_LMColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_IAcc_LMColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_IAcc_LMColumn] = value;
                    }
                }
            }
            
            public decimal X813_IIAcc_LM {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_IIAcc_LMColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_IIAcc_LMColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_IIAcc_LMColumn] = value;
                    }
                }
            }
            
            public decimal X813_LM44 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_LM44Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_LM44Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_LM44Column] = value;
                    }
                }
            }
            
            public decimal X813_Q49IAccdovuto {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Q49IAccdovutoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Q49IAccdovutoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Q49IAccdovutoColumn] = value;
                    }
                }
            }
            
            public decimal X813_Q49IIAccdovuto {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Q49IIAccdovutoColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Q49IIAccdovutoColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Q49IIAccdovutoColumn] = value;
                    }
                }
            }
            
            public decimal X813_Q49EccF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Q49EccF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Q49EccF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Q49EccF24Column] = value;
                    }
                }
            }
            
            public decimal X813_M18IAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_M18IAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_M18IAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_M18IAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_M18IIAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_M18IIAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_M18IIAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_M18IIAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_M18c3 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_M18c3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_M18c3Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_M18c3Column] = value;
                    }
                }
            }
            
            public decimal X813_W6IAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W6IAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W6IAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W6IAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_W6IIAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W6IIAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W6IIAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W6IIAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_W6EccComF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W6EccComF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W6EccComF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W6EccComF24Column] = value;
                    }
                }
            }
            
            public decimal X813_W7IAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W7IAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W7IAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W7IAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_W7IIAccDov {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W7IIAccDovColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W7IIAccDovColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W7IIAccDovColumn] = value;
                    }
                }
            }
            
            public decimal X813_W7EccComF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_W7EccComF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_W7EccComF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_W7EccComF24Column] = value;
                    }
                }
            }
            
            public decimal X813_V5 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_V5Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_V5Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_V5Column] = value;
                    }
                }
            }
            
            public decimal X813_CR7DiCui {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CR7DiCuiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CR7DiCuiColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CR7DiCuiColumn] = value;
                    }
                }
            }
            
            public decimal X813_CR9DiCui {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CR9DiCuiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CR9DiCuiColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CR9DiCuiColumn] = value;
                    }
                }
            }
            
            public decimal X813_CR12DiCuiF24 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CR12DiCuiF24Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CR12DiCuiF24Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CR12DiCuiF24Column] = value;
                    }
                }
            }
            
            public decimal X813_Filler01 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler01Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler01Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler01Column] = value;
                    }
                }
            }
            
            public decimal X813_Filler09 {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_Filler09Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_Filler09Column] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_Filler09Column] = value;
                    }
                }
            }
            
            public decimal X813_CR17DiCui {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CR17DiCuiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CR17DiCuiColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CR17DiCuiColumn] = value;
                    }
                }
            }
            
            public decimal X813_CR30DiCui {
                get {
                    try {
                        return ((decimal)(this[this.dtX813Acc.X813_CR30DiCuiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        return decimal.Zero;
                    }
                }
                set {
                    if ((decimal.Compare(value, decimal.Zero) == 0)) {
                        this[this.dtX813Acc.X813_CR30DiCuiColumn] = global::System.Convert.DBNull;
                    }
                    else {
                        this[this.dtX813Acc.X813_CR30DiCuiColumn] = value;
                    }
                }
            }
        }
    }
}

#pragma warning restore 1591
