//C#
using System;
using System.Data;
using RALNELIA;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.Framework.Base.Serv_DefBase;
using Bridator.Framework.Base.Acda_AccessoBase;
using Bridator.Framework.Base.Serv_Utility;
using System.Windows.Forms;
using Bridator.Framework.Base.Acda_Accesso;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Returns true only when exactly one accounting year matches, bridator model type suits the
        /// declarant and, where a date is stored, the export is not older than the last change. The
        /// query result is cached in a field, so later calls reuse the first company's data.
        /// </summary>
        private bool _ControlloAziendaCTB(string strAzienda)
        {
            bool bolRet = true;

            //Controllo azienda in contabcta dal doapdefinitivo nel processo di trasmissione dei quadri
            if (_dsResult_ControlloAziendaCTB == null)
            {
                // The company code is checked before it is joined into database and table names,
                // so a code with characters other than letters, digits or underscore returns false
                // without running any query.
                if (!_IsCodiceAziendaValido(strAzienda))
                    return false;

                // The filter keeps years whose A050_DataFine lies from 31/12 of the previous year
                // through 30/12 of the current year; for years N-1 and N, an end date of 31/12 of
                // N-1 matches and one of 31/12 of N does not.
                string strSQL = "SELECT A050_ExpAutoSC, A050_Modello, A050_ExpExecuteCIData, " +
                    "A050_ExpAutoSCData FROM " + _PrepareTable("ITCONTABARC-" + strAzienda,
                    "A050Esercizi") + " AS Tab50 WHERE Tab50.A050_DataFine >= " +
                    _PrepareDate("31/12/" + CommonLibrary.Ambient.Anno_Prec) +
                    " AND Tab50.A050_DataFine <= " + _PrepareDate("30/12/" +
                    CommonLibrary.Ambient.Anno_Corr) +
                    (_objDbConfig.DbUnico ? " AND Tab50.Pk_IdArc = " + strAzienda : "");

                ComandiDB objAccessoDb = new ComandiDB();
                // In single-database mode every company shares NomeDbUnico, which is why the query
                // then also filters on Pk_IdArc; otherwise the company's own ITCONTABARC database
                // is addressed.
                string strDb = _objDbConfig.DbUnico ? _objDbConfig
                    .NomeDbUnico : "ITCONTABARC-" + strAzienda;
                _dsResult_ControlloAziendaCTB = objAccessoDb
                    .EseguiAggregazione(strDb, strSQL);
            }

            if (_dsResult_ControlloAziendaCTB == null ||
                _dsResult_ControlloAziendaCTB.Tables.Count == 0 ||
                _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 0)
                bolRet = false;

            // Exactly one matching year is required; two or more rows give false just as no rows
            // do.
            bolRet = _dsResult_ControlloAziendaCTB.Tables[0].Rows.Count == 1;

            //Controllo espansione file di scambio (Ok espansione file di scambio per quadri compilati)
            if (bolRet)
            {
                // When ChkLst_TraImpCalc is 2, the A050_ExpAutoSC flag is not checked at all; any
                // other value makes the result equal to that flag, so the row's column must hold a
                // boolean for the cast to succeed.
                if (_drQuadriCompilati760.ChkLst_TraImpCalc == 2)
                {
                }
                else
                    bolRet = (bool)_dsResult_ControlloAziendaCTB.Tables[0].Rows[0]["A050_ExpAutoSC"];
            }

            //Controllo tipo modello
            if (bolRet)
            {
                // A SocEnte value of 0 requires model "6"; any other value requires model "7".
                if (_drAnagragrafica760.SocEnte == 0)
                    bolRet = _dsResult_ControlloAziendaCTB.Tables[0]
                        .Rows[0]["A050_Modello"].ToString() == "6";
                else
                    bolRet = _dsResult_ControlloAziendaCTB.Tables[0]
                        .Rows[0]["A050_Modello"].ToString() == "7";
            }

            //Controlli Data e Ora
            if (bolRet)
            {
                // The same ChkLst_TraImpCalc value of 2 picks A050_ExpExecuteCIData as the
                // reference date; other values use A050_ExpAutoSCData.
                if (_drQuadriCompilati760.ChkLst_TraImpCalc == 2)
                {
                    // A DBNull value turns into an empty string here, so a missing date skips the
                    // time check and leaves the result true.
                    string strDatExpCI = _dsResult_ControlloAziendaCTB
                        .Tables[0].Rows[0]["A050_ExpExecuteCIData"].ToString();

                    //Verifico se la stringa è vuota
                    if (!string.IsNullOrEmpty(strDatExpCI.Trim()))
                    {
                        // Only a date after DateTime.MinValue is passed to _CheckDataOraVar with
                        // the accounting variation date and time, and that call's result becomes
                        // the method's result.
                        if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0]
                            .Rows[0]["A050_ExpExecuteCIData"] > DateTime.MinValue)
                            bolRet = _CheckDataOraVar(
                                (DateTime)_dsResult_ControlloAziendaCTB.Tables[0]
                                .Rows[0]["A050_ExpExecuteCIData"],
                                _drQuadriCompilati760.Var_DataContab,
                                _drQuadriCompilati760.Var_OraContab);
                    }
                }
                else
                {
                    string strDatExpSC = _dsResult_ControlloAziendaCTB
                        .Tables[0].Rows[0]["A050_ExpAutoSCData"].ToString();

                    //Verifico se la stringa è vuota
                    if (!string.IsNullOrEmpty(strDatExpSC.Trim()))
                    {
                        if ((DateTime)_dsResult_ControlloAziendaCTB.Tables[0]
                            .Rows[0]["A050_ExpAutoSCData"] > DateTime.MinValue)
                            bolRet = _CheckDataOraVar(
                                (DateTime)_dsResult_ControlloAziendaCTB.Tables[0]
                                .Rows[0]["A050_ExpAutoSCData"],
                                _drQuadriCompilati760.Var_DataContab,
                                _drQuadriCompilati760.Var_OraContab);
                    }
                }
            }

            return bolRet;
        }

        /// <summary>
        /// Returns the trimmed PK_Esercizio of the single year whose end date falls between the
        /// declarant's period start and end, or an empty string when the code is invalid or zero or
        /// several years match; the query result is kept in _dsResult_CercaEsercizioCTB and reused
        /// by later calls.
        /// </summary>
        private string _CercaEsercizioCTB(string strAzienda)
        {
            //Cerca Esercizio corrente del quadro compilato, da dati anagrafici
            string strRet = "";
            string strI = "";
            // IniPer and FinPer are sliced as two, two and four characters, so "12345678" becomes
            // "'12/34/5678'"; a value shorter than eight characters makes Substring throw
            // ArgumentOutOfRangeException.
            string strDataInizio = "'" + _drAnagragrafica760.IniPer
                .Substring(0, 2) + "/" + _drAnagragrafica760.IniPer.Substring(2, 2)
                + "/" + _drAnagragrafica760.IniPer.Substring(4, 4) + "'";
            string strDataFine = "'" + _drAnagragrafica760.FinPer
                .Substring(0, 2) + "/" + _drAnagragrafica760.FinPer.Substring(2, 2)
                + "/" + _drAnagragrafica760.FinPer.Substring(4, 4) + "'";

            // Both period strings are built on every call but are used only when no cached result
            // exists, so a later call with a different period still gets the first answer.
            if (_dsResult_CercaEsercizioCTB == null)
            {
                if (!_IsCodiceAziendaValido(strAzienda))
                    return strRet;

                strI = "SELECT PK_Esercizio FROM " + _PrepareTable("ITCONTABARC-" + strAzienda,
                    "A050Esercizi") + " AS Tab50 WHERE Tab50.A050_DataFine >= " +
                     _PrepareDate(strDataInizio) +
                     " AND Tab50.A050_DataFine <= " + _PrepareDate(strDataFine) +
                     (_objDbConfig.DbUnico ? " AND Tab50.Pk_IdArc = " + strAzienda : "");
                ComandiDB objAccessoDb = new ComandiDB();
                string strDb = _objDbConfig.DbUnico ? _objDbConfig
                    .NomeDbUnico : "ITCONTABARC-" + strAzienda;
                _dsResult_CercaEsercizioCTB = objAccessoDb
                    .EseguiAggregazione(strDb, strI);
            }

            if (_dsResult_CercaEsercizioCTB == null ||
                _dsResult_CercaEsercizioCTB.Tables.Count == 0 ||
                _dsResult_CercaEsercizioCTB.Tables[0].Rows.Count == 0)
            { }
            else
            {
                // As in the company check, only a single matching row yields a value; duplicates
                // leave the empty string.
                if (_dsResult_CercaEsercizioCTB.Tables[0].Rows.Count == 1)
                    strRet = _dsResult_CercaEsercizioCTB.Tables[0].Rows[0]
                        ["PK_Esercizio"].ToString().Trim();
            }

            return strRet;
        }

        /// <summary>
        /// Accepts only letters, digits and underscores; char.IsLetterOrDigit counts any Unicode
        /// letter or digit, while a space, hyphen or quote makes the code invalid.
        /// </summary>
        private static bool _IsCodiceAziendaValido(string strAzienda)
        {
            if (string.IsNullOrEmpty(strAzienda))
                return true;

            foreach (char chr in strAzienda)
            {
                if (!char.IsLetterOrDigit(chr) && chr != '_')
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Reads one parameter from table _760_070, CollegaConta by default or CheckConversione
        /// when the flag is set, and returns true when the stored value is 0 or DB null.
        /// </summary>
        private static bool _GetTabParamOK(bool bolChkConversione = false)
        {
            short shrRetValue = 0;
            Bridator.p760.Base.Serv_Persistenza.ds760_070 dsFileParam = new Bridator.p760.Base.Serv_Persistenza.ds760_070();
            Bridator.Framework.Base.Acda_AccessoBase.ComandiDB objAccessoDb = new Bridator.Framework.Base.Acda_AccessoBase.ComandiDB();
            Bridator.Framework.Base.Serv_DefBase.DataSetBase dsResult;
            Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns objSelCol = new Bridator.Framework.Base.Acda_Accesso.SQLHelper.SelectColumns();
            // Only the single requested column is selected, so the value is read back at index 0
            // of the first row.
            if (!bolChkConversione)
                objSelCol.AddColumnPrinc(
                    dsFileParam._760_070.CollegaContaColumn.ColumnName);
            else
                objSelCol.AddColumnPrinc(
                    dsFileParam._760_070.CheckConversioneColumn.ColumnName);
            Bridator.Framework.Base.Acda_Accesso.SQLHelper objSQLH =
                new Bridator.Framework.Base.Acda_Accesso.SQLHelper(SQLHelper.SQLActionTypes.Select,
                dsFileParam._760_070.TableName, objSelCol);

            // The query runs against the database named by the typed dataset's NomeDatabase, not a
            // company database.
            dsResult = objAccessoDb.EseguiAggregazione(dsFileParam._760_070.NomeDatabase,
                objSQLH.CreateSQL());

            // A DBNull leaves the value at 0, so a null parameter counts as true; the unboxing
            // cast succeeds only when the column's value is a boxed short, and any other type
            // throws InvalidCastException.
            if (dsResult.Tables[0].Rows[0][0] != Convert.DBNull)
                shrRetValue = (short)dsResult.Tables[0].Rows[0][0];

            return (shrRetValue == 0);
        }
    }
}
