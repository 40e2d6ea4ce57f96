/*
 * Sets the current and previous year in a shared static, runs the Tra740 routine with the full
 * command line, then ends the program under the current-year ADRATE procedure key if a user
 * interface is set; any exception is displayed instead of propagating.
 */
using System;
using RALNELIA.p740.Base.Doap_Tra740;
using Bridator.Framework.Base.Pres_Utenti;

namespace RALNELIA.p740.Base.Tra740
{
    class Program
    {
        static void Main(string[] args)
        {
            try
            {
                // Assigned before the routine is created and run, so the year values are already
                // in place for it.
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr = "2025";
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec = "2024";
                DoapTra740 d = new RALNELIA.p740.Base.Doap_Tra740.DoapTra740();
                // The full command line is passed in, including the program path as bridator first
                // element, not the args array.
                d.Tra740(Environment.GetCommandLineArgs());
                // Skipped when no user interface is registered.
                if (SHRGestioneUtenti.UtentiInterface != null)
                    SHRGestioneUtenti.EndProgram(SHRGestioneUtenti.GetKeyProcedura(SHRGestioneUtenti.Procedure.ADRATE, SHRGestioneUtenti.ProcedureAnno.inAnnoCorrente), null);
            }
            catch (Exception Err)
            {
                // Also catches failures from EndProgram.
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.Utils.ShowException(Err);
            }
        }
    }
}
