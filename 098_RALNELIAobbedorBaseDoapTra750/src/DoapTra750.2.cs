using System;
using System.Data.SqlClient;
using System.Windows.Forms;
using Bridator.Framework.Base.Pres_Utenti;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.obbedor.Base.Serv_PerSysTracont;
namespace RALNELIA.obbedor.Base.Doap_Tra750
{
    public partial class DoapTra750
    {

        public Boolean ElabStart()
        {
            Boolean Esito = true;
            String Riga;
            dynamic Parametri = _clsNet.GetEmptyCollection;
            dynamic Parametro;

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "NumAzienda";
            Parametro.Valore = _strAzienda;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "Procedura";
            Parametro.Valore = SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.LGF_SAP, SHRGestioneUtenti.ProcedureAnno.CORRENTE);
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "AnnoProcedura";
            Parametro.Valore = CommonLibrary.Ambient.Anno_Corr;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "NumArchivio";
            Parametro.Valore = _strNumArc750;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "LenArchivio";
            Parametro.Valore = _objProgram.CatLenght;
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "PathProcedura";
            Parametro.Valore = _objProgram.Drive + _objProgram.CompletePath;
            // Makes sure the procedure path always ends with a backslash, whatever Drive plus
            // CompletePath returns.
            if (!Parametro.Valore.EndsWith("\\"))
            {
                Parametro.Valore += "\\";
            }
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "DriveArchivi";
            Parametro.Valore = _objProgram.ArchiveDrive.Substring(0);
            Parametri.Add(Parametro);

            Parametro = _clsNet.GetClsNetParameter;
            Parametro.Campo = "TrasfFiscSoloStudi";
            Parametro.Valore = "False";
            // Only the value 2 marks a studies-only transfer; the flag travels as the text "True"
            // or "False".
            if (_drQuadriCompilati750.ChkLst_TraImpCalc == 2)
            {
                Parametro.Valore = "True";
            }
            Parametri.Add(Parametro);

            // Simulation and Esercizio are sent only when the flag is "X" and an accounting year
            // was found; an empty lookup sends neither, so the export runs as a normal transfer.
            if (_drAnagragrafica750.Simulazione == "X")
            {
                Riga = _CercaEsercizioCTB(_strAzienda);
                if (!string.IsNullOrEmpty(Riga))
                {
                    Parametro = _clsNet.GetClsNetParameter;
                    Parametro.Campo = "Simulazione";
                    Parametro.Valore = "True";
                    Parametri.Add(Parametro);

                    Parametro = _clsNet.GetClsNetParameter;
                    Parametro.Campo = "Esercizio";
                    Parametro.Valore = Riga;
                    Parametri.Add(Parametro);
                }
            }

            Riga = "";
            // The form opens under the UNICO procedure key, while the Procedura parameter carries
            // the LGF_SAP key.
            if (!Utils.ItalMenu_LoadModalForm(_clsNet, "AziOpaExpUnico2", SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.UNICO, SHRGestioneUtenti.ProcedureAnno.CORRENTE), 1, Parametri, _FormHwnd, out Riga))
            {
                MessageBox.Show(Riga);
            }

            Riga = "";
            // Runs even when the form failed to load.
            if (!Utils.Italmenu_BringToFrontMdiVb6(_clsNet, out Riga))
            {
                MessageBox.Show(Riga);
            }

            // Esito is never set false here; failures only surface as message boxes.
            Eseguito = true;
            return Esito;
        }
    }
}
