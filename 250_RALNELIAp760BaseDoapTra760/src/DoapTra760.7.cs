/*
 * Looks up the accounting company key that matches the fiscal code of the current registry record,
 * returning an empty string whenever it cannot be found. _ExtCercaDichCTB runs a chain of
 * prerequisite checks: link parameters, fiscal code, period dates, program availability and
 * folder, user permission, and accounting database presence. It logs each outcome and only then
 * calls _ExtCercaCTB. _ExtCercaCTB joins the registry and company tables on fiscal code and
 * sub-code and caches the DataSet in _dsResult_ExtCercaCTB, so later calls reuse it. A key is
 * returned only when exactly one company row matches.
 */
using System;
using System.Windows.Forms;
using Microsoft.Win32;

using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.Framework.Base;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Acda_Accesso;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Pres_Utenti;
using Bridator.Framework.Base.Serv_NLog;
using Bridator.p760.Base.Serv_Persistenza;

namespace RALNELIA.p760.Base.Doap_Tra760
{
	public partial class DoapTra760
    {
        /// <summary>
        /// Returns the company key, or an empty string as soon as any check fails. Each step runs
        /// only while blnOk is still true, and logs bridator outcome either way.
        /// </summary>
        string _ExtCercaDichCTB()
        {
            // sRes stays empty unless every check passes and the company lookup returns a key.
            string sRes = "";
            bool blnOk = true;

            PrintLog_Jaltevia("ExtCercaDichCTB - Start");

			// Issue 39854
            if (_clsNet == null)
            {
                // Returns before the start of the check chain, so none of the outcome log lines
                // are written in this case.
                return "";
            }

            // Collegamento alla contabilità
            if (blnOk) blnOk = _GetTabParamOK(false);
            // Each log line prints the current blnOk, so once a step fails every later line also
            // prints FALLITO; the first FALLITO marks the failing step.
            PrintLog_Jaltevia("ExtCercaDichCTB - Collegamento automatico " + ((blnOk) ? "OK" : "FALLITO"));

            // Codice fiscale presente
            if (blnOk) blnOk = _drAnagragrafica760.KeyCodFis.Trim().Length > 0;
            // The code is trimmed first, so a fiscal code made only of spaces fails this check.
            PrintLog_Jaltevia("ExtCercaDichCTB - Codice fiscale presente " + ((blnOk) ? "OK" : "FALLITO"));

            // Esistenza periodi dal/al
            if (blnOk) blnOk = !String.IsNullOrEmpty(_drAnagragrafica760.IniPer.Trim()) &&
                               !String.IsNullOrEmpty(_drAnagragrafica760.FinPer.Trim());
            PrintLog_Jaltevia("ExtCercaDichCTB - Esistenza periodi " + ((blnOk) ? "OK" : "FALLITO"));

            // Test procedura presente su tabella abilitazioni
            dynamic objProg = SHRGestioneUtenti.GetProg(SHRGestioneUtenti.Procedure.ICC__PROFAMORL_1, SHRGestioneUtenti.ProcedureAnno.prossimo, "");

            // objProg is fetched even after an earlier failure, but && skips its test. It passes
            // when shown, not PathRoot and not External, or when External with _shrFormCount of at
            // least 3.
            blnOk = blnOk && ((objProg.Show && !objProg.PathRoot && !objProg.External) ||
                              (objProg.External && _shrFormCount > 2));
            PrintLog_Jaltevia("ExtCercaDichCTB - Procedura presente 1 " + ((blnOk) ? "OK" : "FALLITO"));

            // Colonna CompletePath dovrà valorizzata per poter verificare i db contabili
            if (blnOk)
            {
                // Drive and CompletePath are joined with no separator added between them.
                string strPathCompleto = objProg.Drive + objProg.CompletePath;

                blnOk = Utils.QppDirExist(strPathCompleto);
            }
            PrintLog_Jaltevia("ExtCercaDichCTB - Procedura presente 2 " + ((blnOk) ? "OK" : "FALLITO"));

            // Test procedura abilitata per l'utente
            if (blnOk) blnOk = SHRGestioneUtenti.ProgUtenteAbilitato(SHRGestioneUtenti.Procedure.ICC__PROFAMORL_1, SHRGestioneUtenti.ProcedureAnno.prossimo, false);
            PrintLog_Jaltevia("ExtCercaDichCTB - Utente abilitato " + ((blnOk) ? "OK" : "FALLITO"));

            // Test tabelle contabilita presenti
            if (blnOk)
            {
                // With a single database the company table must exist inside it; otherwise the
                // separate ITCONTABTAB database must exist.
                if (_objDbConfig.DbUnico)
                {
                    blnOk = AcdaDataBase.ExistTable("T001Aziende", _objDbConfig.NomeDbUnico);
                }
                else
                {
                    blnOk = AcdaDataBase.ExistDataBase("ITCONTABTAB");
                }
            }
            PrintLog_Jaltevia("ExtCercaDichCTB - Presenza database contabilita " + ((blnOk) ? "OK" : "FALLITO"));

            // Recupero ESATTO dell'azienda
            if (blnOk) sRes = _ExtCercaCTB();

            // Logs the resulting key, which is empty on any failure.
            PrintLog_Jaltevia("ExtCercaDichCTB - END " + sRes);

            return sRes;
        }

        /// <summary>
        /// ExtCercaCTB
        /// 
        /// Tenta il riconoscimento dell'azienda attraverso la contabilità
        /// 
        /// </summary>
        /// <returns></returns>
        /// <remarks>
        /// Se l'azienda non viene riconosciuta restituisce una stringa vuota
        /// </remarks>
        string _ExtCercaCTB()
        {
            string Res = "";
            string Sql;
            bool blnOk = true;
            // Padding to 17 makes Left(16) and Right(1) safe: a 16-character code padded to 17 has
            // a space as its last char, which selects the no-sub-code branch below.
            string strKeyCodFis = _drAnagragrafica760.KeyCodFis.PadRight(17);

            // ISSUE 33571.349
            if (_dsResult_ExtCercaCTB == null)
            {
                // Single quotes are doubled so the value stays inside the SQL string literal.
                Sql = "SELECT TabAna.*, TabCtb.* " +
                       "FROM " + _PrepareTable("ITANAGRAARC", "A001DatiAnagrafica") + " AS TabAna " +
                       "INNER JOIN " + _PrepareTable("ITCONTABTAB", "T001Aziende") + " AS TabCtb " +
                       "ON TabAna.PK_NumIdAna = TabCtb.T001_NumIdAna " +
                       "WHERE TabAna.A001_CodFis = '" + strKeyCodFis.Left(16).Replace("'", "''") + "' ";
                
                // A non-space 17th character is matched exactly as the sub-code; a space matches
                // rows whose sub-code is a space or NULL.
                if (strKeyCodFis.Right(1) != " ")
                {
                    Sql += "AND TabAna.A001_SubIns = '" + strKeyCodFis.Right(1).Replace("'", "''") + "'";
                }
                else
                {
                    Sql += "AND (TabAna.A001_SubIns = ' ' OR TabAna.A001_SubIns IS NULL)";
                }

                // Issue 31627
                ComandiDB cmBase = new ComandiDB();
                // The query runs against the single database when configured, else against
                // ITANAGRAARC.
                string strNomeDb = _objDbConfig.DbUnico ? _objDbConfig.NomeDbUnico : "ITANAGRAARC";
                // Once set, this DataSet is reused by later calls without rerunning the query.
                _dsResult_ExtCercaCTB = cmBase.EseguiAggregazione(strNomeDb, Sql);
            }

            // Test se record presente nel database
            if (_dsResult_ExtCercaCTB == null || _dsResult_ExtCercaCTB.Tables.Count == 0 || _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 0) blnOk = false;
            PrintLog_Jaltevia("ExtCercaCTB - Azienda presente " + ((blnOk) ? "OK" : "FALLITO"));

            // Verifica che sia una azienda
            if (blnOk) blnOk = _dsResult_ExtCercaCTB.Tables[0].Rows.Count == 1;
            PrintLog_Jaltevia("ExtCercaCTB - Test una sola azienda " + ((blnOk) ? "OK" : "FALLITO"));

            // Restituisce la chiave dell'azienda
            if (blnOk) Res = _dsResult_ExtCercaCTB.Tables[0].Rows[0]["PK_CodiceAzienda"].ToString();

            PrintLog_Jaltevia("ExtCercaCTB - End");

            return Res;
        }

	}
}
