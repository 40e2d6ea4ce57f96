/*
 * Runs the pre-print checks and returns true only when the company code is non-blank, the user is
 * authorized, _ControlloAziendaCTB accepts the company and PronSta on the compiled-sections row is
 * not "X"; every other path returns false. Each step is traced through PrintLog_Jaltevia. On the
 * first attempt, when _bolAccessoJaltevia is set, an import form is opened modally, with the
 * company and year as parameters, before the company check runs.
 */
using System;
using System.Windows.Forms;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.p760.Base.Serv_Persistenza;
using RALNELIA.p760.Base.Serv_PerSysTracont;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {
        /// <summary>
        /// Effettua i controlli preventivi per il lancio della stampa 
        /// </summary>
        /// <returns></returns>
        public Boolean ControlliPreventivi()
        {
            // Missing rows short-circuit to false before any lookup or logging takes place.
            if (_drAnagragrafica760 is null || _drQuadriCompilati760 is null) return false;
            bool bolErrori;

            bolErrori = false;
            //Cuaa/ partiva IVA / Codice fiscale Azienda collegata a CTB

            _strAzienda = _ExtCercaDichCTB();
            PrintLog_Jaltevia("Azienda=" + _strAzienda);
            // A blank company code leaves bolErrori false and skips every later check.
            if (string.IsNullOrEmpty(_strAzienda.Trim()))
            {
            }
            else
            {
                PrintLog_Jaltevia("Azienda OK");
                if (_bolUtenteAutorizzato)
                {
                    PrintLog_Jaltevia("Autorizzazione elabora OK");
                    // The import form opens only when Tentativo equals 1, so later attempts go
                    // straight to the company check.
                    if (_bolAccessoJaltevia && Tentativo == 1)
                    {
                        // Members of _clsNet are bound at runtime through dynamic. The collection
                        // gets three name/value pairs: NumAzienda, AnnoProcedura (the current
                        // ambient year) and TipoImport "1".
                        dynamic dynNet = _clsNet;
                        var dynG = dynNet.GetEmptyCollection();
                        var dynObj = dynNet.GetClsNetParameter();
                        dynObj.Campo = "NumAzienda";
                        dynObj.Valore = _strAzienda;
                        dynG.Add(dynObj);

                        dynObj = dynNet.GetClsNetParameter();
                        dynObj.Campo = "AnnoProcedura";
                        dynObj.Valore = CommonLibrary.Ambient.Anno_Corr;
                        dynG.Add(dynObj);

                        dynObj = dynNet.GetClsNetParameter();
                        dynObj.Campo = "TipoImport";
                        dynObj.Valore = "1";
                        dynG.Add(dynObj);

                        PrintLog_Jaltevia("AziUtiImportJaltevia - Prima");
                        CloseLog_Jaltevia();
                        string strErroreGenerale = "";
                        // A failure to load the form or to bring the MDI window to the front only
                        // shows the error text. It does not set bolErrori, so the checks go on.
                        if (!Utils.ItalMenu_LoadModalForm(_clsNet, "AziUtiImportJaltevia", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetKeyProcedura(Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.Scelta, Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.Corrente), 1, dynG, _FormHwnd, out strErroreGenerale))
                            MessageBox.Show(strErroreGenerale);
                        strErroreGenerale = "";
                        if (!Utils.Italmenu_BringToFrontMdiVb6(_clsNet, out strErroreGenerale))
                            MessageBox.Show(strErroreGenerale);

                        PrintLog_Jaltevia("AziUtiImportJaltevia - Dopo");

                    }

                    PrintLog_Jaltevia("ControlloAziendaCTB - Prima");
                    // When the company check fails, no error is flagged and the method returns
                    // false.
                    if (_ControlloAziendaCTB(_strAzienda))
                    {
                        PrintLog_Jaltevia("ControlloAziendaCTB - Dopo");

                        //Controlli solo se ELABORA è attivo
                        if (_drQuadriCompilati760.PronSta == "X")
                            PrintLog_Jaltevia("Pronta per stampa");
                        else
                        {
                            PrintLog_Jaltevia("Non pronta per stampa");
                            // This is the only assignment that makes the method return true.
                            bolErrori = true;
                        }
                    }
                }
                else
                {
                    PrintLog_Jaltevia("NoCheckAutorizza = True");
                }
            }


            // True means the checks ran and the row is not marked ready; false covers both a
            // passing check and any skipped check.
            return bolErrori;
        }
    }
}
