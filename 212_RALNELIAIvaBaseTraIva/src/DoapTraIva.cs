using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Bridator.Framework.Base.Pres_Utenti;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;

namespace RALNELIA.Iva.Base.Doap_TraIva
{
    /// <summary>
    /// The VAT transfer that Main runs: no file held RALNELIA.Iva.Base.Doap_TraIva. It takes its
    /// arguments and prepares the run as the 740, 750 and 760 transfers do (program and archive
    /// drives, folder of the accounting files, archive number, print flag, user number and
    /// caller), under the procedure Main closes (TracciatoIVA, DatiBase).
    /// The VAT record (dsTmpTraIva.X802Dat) is held only as column names, with no types or
    /// lengths, and no file holds the VAT return data set it would be written to, so no record is
    /// read or written here.
    /// </summary>
    public class DoapTraIva
    {
        private string _strDrvPrgIva = "";
        private string _strDrvArcIva = "";
        private string _strDCon = "";
        private string _strPCon = "";
        private string _strNumArcIva = "";
        private Configuration _objConf = null;

        public DoapTraIva()
        {
        }

        public bool TraIva(string[] aCommandLine)
        {
            if (aCommandLine.Contains("-ONLINE"))
            {
                int index = Array.IndexOf(aCommandLine, "-ONLINE");
                aCommandLine = aCommandLine.Where((e, i) => i != index).ToArray();
            }

            if (aCommandLine.Length < 9)
            {
                MessageBox.Show("Non sono stati indicati tutti i parametri di lancio");
                return false;
            }

            _strDrvPrgIva = aCommandLine[1].Left(1) + ":";
            _strDrvArcIva = aCommandLine[2].Left(1) + ":";
            _strDCon = aCommandLine[3].Replace('~', ' ');
            _strNumArcIva = aCommandLine[4];
            short NumUt = 0;
            if (aCommandLine.Length >= 10)
                NumUt = Calcoli.ValShort(aCommandLine[9]);

            int Pos = _strDCon.IndexOf("\\");
            _strPCon = Pos > 0 ? _strDCon.Substring(Pos) : @"\";
            _strDCon = _strDCon.Left(1);

            string strRootPath = SHRGestioneUtenti.GetPathRootSetup(_strDrvArcIva);
            if (string.IsNullOrEmpty(strRootPath))
                return false;
            CommonLibrary.Path.Prg = @"\" + strRootPath + @"\" + CommonLibrary.Ambient.Anno_Corr + @"\IVA-" + CommonLibrary.Ambient.Anno_Corr;
            CommonLibrary.Path.Tab = Path.Combine(CommonLibrary.Path.Prg, "ARCHIVI");
            CommonLibrary.Path.Log = Path.Combine(CommonLibrary.Path.Tab, "LOG");
            CommonLibrary.Path.Elab = Path.Combine(CommonLibrary.Path.Tab, "ELAB");
            CommonLibrary.Path.Tmp = Path.Combine(CommonLibrary.Path.Tab, "TMP");
            CommonLibrary.Path.Cfg = Path.Combine(CommonLibrary.Path.Tab, "CFG");
            CommonLibrary.Path.Arc = Path.Combine(CommonLibrary.Path.Tab, "xxx");
            Utils.CreatePath(_strDrvArcIva, _strNumArcIva);

            _objConf = new Configuration();
            _objConf.LoadMsgFromXml(Path.Combine(_strDrvPrgIva + CommonLibrary.Path.Prg, "MESSAGGI.XML"));

            SHRGestioneUtenti.ANNO_PREC = CommonLibrary.Ambient.Anno_Prec;
            SHRGestioneUtenti.ANNO_CORR = CommonLibrary.Ambient.Anno_Corr;
            bool result;
            if (NumUt != 0)
                result = SHRGestioneUtenti.Accesso_NumUtente(_strDrvArcIva, NumUt, SHRGestioneUtenti.Procedure.TracciatoIVA, SHRGestioneUtenti.ProcedureAnno.DatiBase);
            else
            {
                result = SHRGestioneUtenti.Accesso_UtenteTemp(_strDrvArcIva, strRootPath, SHRGestioneUtenti.Procedure.TracciatoIVA, SHRGestioneUtenti.ProcedureAnno.DatiBase);
                if (!Configuration.PrepareUtenti(SHRGestioneUtenti.UtentiInterface, SHRGestioneUtenti.Procedure.TracciatoIVA, SHRGestioneUtenti.ProcedureAnno.DatiBase))
                    return false;
            }
            if (!result)
                return false;

            if (!Utils.QppDirExist(_strDrvArcIva + CommonLibrary.Path.Tab))
            {
                MessageBox.Show(_objConf.GetStringa("95149").Replace("%1", "ARCHIVI").Replace("%2", _strDrvArcIva + CommonLibrary.Path.Tab));
                return false;
            }
            // Nothing is transferred (see above), as the return value says.
            return false;
        }
    }
}
