/*
 * Prints a reduced receipt on a fiscal cash register. StampaScontrinoRidottoRT finds the register
 * for the record and validates the record with ControlloScontrino. It then builds the register
 * request, and StampaScontrino loads LibreriaStampe.dll at run time and calls its
 * RegistratoreCassaRT method by reflection. A non-empty Risposta text is shown to the user as an
 * error box, both after validation and after printing.
 */
using System;
using System.Reflection;

namespace LibreriaStampe.Hotel.ContoHotel
{
    static public partial class Metodi
    {
        private static LibreriaModelStampe.Model.RispostaRT StampaScontrino(LibreriaModelStampe.Model.RegistratoreCassa rg, Libreria.Model.stampantiruoli registratore, LibreriaModelStampe.Model.RispostaRT rispostart)
        {
            #region CARICO LE ASSEMBLY
            string Path = "LibreriaStampe.dll";
            string strPath = System.Environment.CurrentDirectory.ToString() + "\\" + Path;

            // In debug mode the DLL path points to the project's bin\debug folder under the
            // configured debug path instead of the working directory.
            if (Libreria.InfoGlobali.ModalitaDebug)
                strPath = System.Environment.CurrentDirectory.ToString() + Libreria.InfoGlobali.PathDebug + "LibreriaStampe\\bin\\debug\\" + Libreria.InfoGlobali.Framework + Path;

            var assembly = Assembly.LoadFrom(strPath);

            #region REGISTRATORE RT
            // With throwOnError set, a missing type raises an exception instead of returning null.
            var classeTabella = assembly.GetType("LibreriaStampe.RegistratoreCassa.Metodi", throwOnError: true);

            object[] paramRegistratoreRT = { rg };
            MethodInfo RegistratoreCassaRT = classeTabella.GetMethod("RegistratoreCassaRT");
            rispostart = RegistratoreCassaRT.Invoke(null, paramRegistratoreRT) as LibreriaModelStampe.Model.RispostaRT;

            // Only these four register types keep the PDF flag requested in rg; any other type
            // clears it on both the request and the response.
            switch (registratore.RTTipo)
            {
                case "CWSRT":
                case "EPSRT":
                case "HWSRT":
                case "CUSRT":
                    rispostart.swPdf = rg.swPdf;
                    break;

                default:
                    rg.swPdf = false;
                    rispostart.swPdf = false;
                    break;
            }
            #endregion
            #endregion

            #region LANCIO AVVISO
            if (!string.IsNullOrEmpty(rispostart.Risposta))
                System.Windows.MessageBox.Show(rispostart.Risposta, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
            #endregion

            return rispostart;
        }

        static public LibreriaModelStampe.Model.RispostaRT StampaScontrinoRidottoRT(dynamic record)
        {
            Libreria.Model.stampantiruoli registratore = CercaRT(record);

            LibreriaModelStampe.Model.RispostaRT risposta = ControlloScontrino(record, registratore);
            // A non-empty message means validation failed, so the request is not built and nothing
            // is printed.
            if (!string.IsNullOrEmpty(risposta.Risposta))
            {
                System.Windows.MessageBox.Show(risposta.Risposta, Libreria.InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                return risposta;
            }

            LibreriaModelStampe.Model.RegistratoreCassa rg = PreparaScontrinoRidotto(record, registratore);

            // The validation response is passed in but is replaced by the result of the reflected
            // call.
            risposta = StampaScontrino(rg, registratore, risposta);

            return risposta;
        }
    }
}
