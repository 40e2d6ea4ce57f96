/*
 * Holds the fields of a composite key and turns them into one filter expression, with a clause for
 * each field joined by AND in field order. A field left at zero or blank matches a column that is
 * zero, empty or null; any other value must match exactly.
 */
namespace RALNELIA.p760.Base.Doap_Tra760
{
	public class ChiaveUnivoca {
		/// <summary>
		/// These defaults mean "unset": GetQuery4Dataset turns each into a clause that also accepts
		/// null. So a fresh instance matches rows whose key columns are all empty, zero or null.
		/// </summary>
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

        public ChiaveUnivoca()
        {
		}
		/// <summary>
		/// Appends thirteen clauses with twelve " AND " separators, so the result has no leading or
		/// trailing AND.
		/// </summary>
		public string GetQuery4Dataset() {
            string retQuery = "";

			// String fields must be non-null, since Trim is called on each. Whitespace-only counts
			// as blank, but a non-blank value is written untrimmed. Single quotes are doubled, so
			// O'Neil becomes 'O''Neil'.
			if (this.KeyCodFis.Trim()== "") retQuery += "(KeyCodFis = '' Or KeyCodFis is null)"; else retQuery = retQuery + "KeyCodFis = '" + KeyCodFis.Replace("'", "''") + "'";
			retQuery += " AND ";
			// Integer values are still written as quoted literals, so ReddIrap = 5 gives "ReddIrap
			// = '5'".
			if (this.ReddIrap == 0) retQuery += "(ReddIrap = 0 Or ReddIrap is null)"; else retQuery = retQuery + "ReddIrap = '" + ReddIrap.ToString() + "'";
			retQuery += " AND ";
			if (this.TipoDich == 0) retQuery += "(TipoDich = 0 Or TipoDich is null)"; else retQuery = retQuery + "TipoDich = '" + TipoDich.ToString() + "'";
			retQuery += " AND ";
			if (this.TipoDich_IRAP == 0) retQuery += "(TipoDich_IRAP = 0 Or TipoDich_IRAP is null)"; else retQuery = retQuery + "TipoDich_IRAP = '" + TipoDich_IRAP.ToString() + "'";
			retQuery += " AND ";
			if (this.TipoDich_CNM == 0) retQuery += "(TipoDich_CNM = 0 Or TipoDich_CNM is null)" ; else  retQuery = retQuery + "TipoDich_CNM = '" + TipoDich_CNM.ToString() + "'";
			retQuery += " AND ";
			if (this.TipoDichSemp770 == 0) retQuery += "(TipoDichSemp770 = 0 Or TipoDichSemp770 is null)" ; else  retQuery = retQuery + "TipoDichSemp770 = '" + TipoDichSemp770.ToString() + "'";
			retQuery += " AND ";
			if (this.CorrIntParz770.Trim()== "") retQuery += "(CorrIntParz770 = '' Or CorrIntParz770 is null)"; else retQuery = retQuery + "CorrIntParz770 = '" + CorrIntParz770.Replace("'", "''") + "'";
			retQuery += " AND ";
			if (this.IniPer.Trim()== "") retQuery += "(IniPer = '' Or IniPer is null)"; else retQuery = retQuery + "IniPer = '" + IniPer.Replace("'", "''") + "'";
			retQuery += " AND ";
			if (this.FinPer.Trim()== "") retQuery += "(FinPer = '' Or FinPer is null)"; else retQuery = retQuery + "FinPer = '" + FinPer.Replace("'", "''") + "'";
			retQuery += " AND ";
			if (this.Simulazione.Trim()== "") retQuery += "(Simulazione = '' Or Simulazione is null)"; else retQuery = retQuery + "Simulazione = '" + Simulazione.Replace("'", "''") + "'";
			retQuery += " AND ";
			if (this.PrgTipoDichCNM == 0) retQuery += "(PrgTipoDichCNM = 0 Or PrgTipoDichCNM is null)"; else retQuery = retQuery + "PrgTipoDichCNM = '" + PrgTipoDichCNM.ToString() + "'";
			retQuery += " AND ";
			if (this.PrgTipoDichIRAP == 0) retQuery += "(PrgTipoDichIRAP = 0 Or PrgTipoDichIRAP is null)"; else retQuery = retQuery + "PrgTipoDichIRAP = '" + PrgTipoDichIRAP.ToString() + "'";
			retQuery += " AND ";
			// The last clause adds no separator after it, which keeps the expression well formed.
			if (this.PrgTipoDichRed == 0) retQuery += "(PrgTipoDichRed = 0 Or PrgTipoDichRed is null)"; else retQuery = retQuery + "PrgTipoDichRed = '" + PrgTipoDichRed.ToString() + "'";
			
			return retQuery;
		}
	}
}
