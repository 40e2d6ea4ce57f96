namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    /// <summary>
    /// The unique key of a return in the list _RetElencoDich reads (the thirteen columns it
    /// selects), as a filter for DataTable.Select. A field left empty or 0 matches only rows where
    /// that column is empty, 0 or null.
    /// </summary>
    public class ChiaveUnivoca
    {
        public string KeyCodFis = "";
        public int ReddIrap = 0;
        public int TipoDich = 0;
        public int TipoDich_IRAP = 0;
        public int TipoDich_CNM = 0;
        public int TipoDichSemp770 = 0;
        public string CorrIntParz770 = "";
        public string IniPer = "";
        public string FinPer = "";
        public string Simulazione = "";
        public int PrgTipoDichCNM = 0;
        public int PrgTipoDichIRAP = 0;
        public int PrgTipoDichRed = 0;

        private static string _Testo(string strCampo, string strValore)
        {
            if ((strValore ?? "").Trim() == "") return "(" + strCampo + " = '' Or " + strCampo + " is null)";
            return strCampo + " = '" + strValore.Replace("'", "''") + "'";
        }

        private static string _Numero(string strCampo, int intValore)
        {
            if (intValore == 0) return "(" + strCampo + " = 0 Or " + strCampo + " is null)";
            return strCampo + " = " + intValore;
        }

        /// <summary>
        /// All thirteen fields joined with AND.
        /// </summary>
        public string GetQuery4Dataset()
        {
            return string.Join(" AND ", new[]
            {
                _Testo("KeyCodFis", KeyCodFis), _Numero("ReddIrap", ReddIrap), _Numero("TipoDich", TipoDich),
                _Numero("TipoDich_IRAP", TipoDich_IRAP), _Numero("TipoDichCNM", TipoDich_CNM),
                _Numero("TipoDichSemp770", TipoDichSemp770), _Testo("CorrIntParz770", CorrIntParz770),
                _Testo("IniPer", IniPer), _Testo("FinPer", FinPer), _Testo("Simulazione", Simulazione),
                _Numero("PrgTipoDichCNM", PrgTipoDichCNM), _Numero("PrgTipoDichIrap", PrgTipoDichIRAP),
                _Numero("PrgTipoDichRed", PrgTipoDichRed)
            });
        }
    }
}
