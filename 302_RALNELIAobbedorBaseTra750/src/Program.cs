/*
 * Sets the current and previous years, runs the Tra750 routine, ends the user-management session
 * if one exists, and shows any exception.
 */
using System;

namespace RALNELIA.obbedor.Base.Tra750
{
    internal class Program
    {
        private static void Main(string[] args) 
        {
            try
            {
                //impostazione parametrica dell'anno corrente e dell'anno precedente
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Corr = "2024";
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.CommonLibrary.Ambient.Anno_Prec = "2023";

                RALNELIA.obbedor.Base.Doap_Tra750.DoapTra750 MyDoapTra750 = new RALNELIA.obbedor.Base.Doap_Tra750.DoapTra750();
                // GetCommandLineArgs puts the executable path first, unlike the args parameter,
                // which goes unused.
                MyDoapTra750.Tra750(Environment.GetCommandLineArgs());
                // The end-of-program call happens only when a user interface is set.
                if (Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.UtentiInterface != null)
                    Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.EndProgram(Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.GetKeyProcedura(Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.Procedure.OBBEDOR,
                    Bridator.Framework.Base.Pres_Utenti.SHRGestioneUtenti.ProcedureAnno.anno),null);
            }
            catch (Exception ex)
            {
                // Any throw above skips the end-of-program call.
                RALNELIA.Framework.CS.Base.Serv_Utility_v3.Utils.ShowException(ex);
            }
        }
    }
}
