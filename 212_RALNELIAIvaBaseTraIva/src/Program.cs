/*
 * Sets fixed current and previous years in shared ambient state, runs the TraIva routine on the
 * command line, then ends the program under the TracciatoIVA/DatiBase procedure key when a users
 * interface exists, showing any exception.
 */
using System;
using RALNELIA.Framework.CS.Base.Serv_Utility_v3;
using RALNELIA.Iva.Base.Doap_TraIva;
using Bridator.Framework.Base.Pres_Utenti;

namespace RALNELIA.Iva.Base.TraIva
{
    class Program
    {
        #region Entry Point
        static void Main(string[] args)
        {
            try
            {
                // Both years are hard-coded here, not taken from the arguments.
                CommonLibrary.Ambient.Anno_Corr = "2025";
                CommonLibrary.Ambient.Anno_Prec = "2024";
                DoapTraIva CsTraIva = new DoapTraIva();
                // Unlike args, GetCommandLineArgs also includes the executable path as its first
                // element.
                CsTraIva.TraIva(Environment.GetCommandLineArgs());
                if (SHRGestioneUtenti.UtentiInterface != null)
                    SHRGestioneUtenti.EndProgram(
                        SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.TracciatoIVA,
                            SHRGestioneUtenti.ProcedureAnno.DatiBase)
                        , null);
            }
            catch (Exception Err)
            {
                Utils.ShowException(Err);
            }
        }
        #endregion
    }
}
