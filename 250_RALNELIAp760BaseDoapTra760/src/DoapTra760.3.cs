/*
 * Collects the run settings for a 760 import into a parameter collection and passes them to the
 * "AziOpaExpUnico2" modal form. ElabStart reads company, archive and program fields held elsewhere
 * in the partial class, together with the current 760 records. It then opens the form, brings the
 * MDI window forward and marks the run as executed.
 */
using System;
using RALNELIA.Framework.CS.Base.Serv_Utility;
using Bridator.Framework.Base.Pres_Utenti;
using RALNELIA.p760.Base.Serv_PerSysTracont;
using Microsoft.Win32;
using System.Data.Odbc;
using System.Windows.Forms;

namespace RALNELIA.p760.Base.Doap_Tra760
{
    public partial class DoapTra760
    {

        /// <summary>
        /// Each parameter is a fresh object from _clsNet with a Campo name and a Valore, appended
        /// to _colParameters in the order they are built. _r is never changed, so the method
        /// returns true whenever it completes, even when the form fails to load.
        /// </summary>
        public bool ElabStart()
        {
            bool _r = true;

            SHRGestioneUtenti.Procedure _Procedura = SHRGestioneUtenti.Procedure.AziOpaExpUnico;

            dynamic _colParameters = _clsNet.GetEmptyCollection;
            dynamic _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "NumAzienda";
            _clsParameter.Valore = _strAzienda;

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "Procedura";
            // This passes the key of AziOpaExpUnico, while the form call below is keyed by
            // OpaTraspImport760.
            _clsParameter.Valore = SHRGestioneUtenti.GetKeyProcedura(_Procedura);

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "AnnoProcedura";
            _clsParameter.Valore = CommonLibrary.Ambient.Anno_Corr;
            

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "NumArchivio";
            _clsParameter.Valore = _strNumArc760;

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "LenArchivio";
            _clsParameter.Valore = _objProgram.CatLenght;

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "PathProcedura";
            _clsParameter.Valore = _objProgram.Drive + _objProgram.CompletePath;
            // This guarantees a trailing separator, so a Drive of "C:" and a CompletePath of
            // "\Prog" give "C:\Prog\", and an input already ending in a backslash is left
            // unchanged.
            if (!(_clsParameter.Valore.EndsWith(@"\")))
            {
                _clsParameter.Valore += @"\";
            }

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "DriveArchivi";
            _clsParameter.Valore = _objProgram.ArchiveDrive.Substring(0);

            _colParameters.Add(_clsParameter);
            _clsParameter = _clsNet.GetClsNetParameter;
            _clsParameter.Campo = "TrasfFiscSoloStudi";
            _clsParameter.Valore = "False";
            // Only a value of 2 sends "True"; every other value keeps "False", and both are sent
            // as strings.
            if (_drQuadriCompilati760.ChkLst_TraImpCalc == 2) _clsParameter.Valore = "True";

            _colParameters.Add(_clsParameter);
            // Both Simulazione and Esercizio are added only when the flag is "X" and a non-empty
            // exercise is found; otherwise neither is sent.
            if (_drAnagragrafica760.Simulazione == "X")
            {
                PrintLog_Jaltevia("Simulazione = X");
                String _strEsercizioCTB = _CercaEsercizioCTB(_strAzienda);
                if (!String.IsNullOrEmpty(_strEsercizioCTB))
                {
                    PrintLog_Jaltevia("CercaEsercizioCTB OK");
                    _clsParameter = _clsNet.GetClsNetParameter;
                    _clsParameter.Campo = "Simulazione";
                    _clsParameter.Valore = "True";

                    _colParameters.Add(_clsParameter);
                    _clsParameter = _clsNet.GetClsNetParameter;
                    _clsParameter.Campo = "Esercizio";
                    _clsParameter.Valore = _strEsercizioCTB;

                    _colParameters.Add(_clsParameter);
                }
            }
            PrintLog_Jaltevia("AziOpaExpUnico2 - Prima");
            CloseLog_Jaltevia();
            String _strErrMsg = "";
            // Failures here only show a message box and do not stop the method.
            if (!Utils.ItalMenu_LoadModalForm(_clsNet, "AziOpaExpUnico2", Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetKeyProcedura(Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.OpaTraspImport760), 1, _colParameters, _FormHwnd, out _strErrMsg))
                MessageBox.Show(_strErrMsg);
            _strErrMsg = "";
            if (!Utils.Italmenu_BringToFrontMdiVb6(_clsNet, out _strErrMsg))
                MessageBox.Show(_strErrMsg);
            PrintLog_Jaltevia("AziOpaExpUnico2 - Dopo");

            // This is set after the form calls whatever their outcome.
            Eseguito = true;  
            PrintLog_Jaltevia("ImportCTBEseguito = True");

            return _r;
        }

    }
}
