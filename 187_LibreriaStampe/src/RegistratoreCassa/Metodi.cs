/*
 * Passes a receipt model to the class's RegistratoreCassa method and returns its RT response, also
 * keeping that response in shared static state.
 */
using LibreriaModelStampe.Model;
using System.ComponentModel.DataAnnotations;
using System.Data.Common;
using System.Drawing;
using System.Drawing.Printing;
using System.IO.Ports;
using System.Net.Sockets;
using System.Reflection.Emit;
using System.Runtime.Intrinsics.Arm;
using System.Security.Policy;
using System.Windows.Forms;
using Image = System.Drawing.Image;

namespace LibreriaStampe.RegistratoreCassa
{
    public static partial class Metodi
    {
        /// <summary>
        /// These static fields hold one set of values for the whole partial class, so every call
        /// reads and overwrites the same state.
        /// </summary>
        private static Font printFont;
        static string TipoMovimentoRT;
        static decimal TotaleDocumento;
        static decimal ScontoCassa;
        static bool swSoloContanti;
        static decimal? Arrotondamento;
        static string RTMatricola;
        static string RTIndirizzoIP;
        static string RTPercorsoFile;
        static bool swRTCore;
        static LibreriaModelStampe.Model.RT RegistratoreTelematico;
        static LibreriaModelStampe.Model.RispostaRT RispostaRT;

        public static LibreriaModelStampe.Model.RispostaRT RegistratoreCassaRT(LibreriaModelStampe.Model.RegistratoreCassa scontrino)//Metodi registratore di cassa RT senza accesso al database
        {
            // The response goes into the static field before it is returned, so it stays readable
            // until the next call replaces it.
            RispostaRT = RegistratoreCassa(scontrino);
            return RispostaRT;
        }
    }
}
