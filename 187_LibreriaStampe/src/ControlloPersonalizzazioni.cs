/*
 * Picks a named print method from a class ending in ".Metodi" and runs it through reflection. The
 * class is looked up either in the standard LibreriaStampe.dll or in a customized DLL named after
 * the licence. The public overloads ask the three-argument RichiamoMetodo for a MethodInfo and
 * then invoke it with the list, optionally adding a file name or capturing a RispostaRT. Paths and
 * the special cases for hotel documents depend on InfoGlobali. EsisteMetodo loads an assembly and
 * confirms that it holds both the class and the method.
 */
using Libreria;
using LibreriaModelStampe.Model;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Reflection;

namespace LibreriaStampe
{
    public static class ControlloPersonalizzazioni
    {
        #region Metodi

        
        public static void RichiamoMetodo(object chiamante, object lista, string classe, string metodo)
        {
            // An empty file name means the target method is invoked with the list as its only
            // argument.
            RichiamoMetodo(chiamante, lista, classe, metodo, string.Empty);
        }        


        public static void RichiamoMetodo(object chiamante, object lista, string classe, string metodo, out RispostaRT rispostart)
        {
            rispostart = null;
            var objMethobInfo = RichiamoMetodo(lista, classe, metodo);
            if (objMethobInfo == null) return;

            // The result is cast with as, so a return value of any other type leaves rispostart
            // null.
            var objclass = objMethobInfo.Invoke(chiamante, new object[] { lista }) as RispostaRT;

            rispostart = objclass;
        }

       
        public static void RichiamoMetodo(object chiamante, object lista, string classe, string metodo, string nomefile)
        {
            var objMethobInfo = RichiamoMetodo(lista, classe, metodo);
            if (objMethobInfo == null) return;
            var numeroparametri = 1;
            // The argument count must match the target signature: a file such as "a.pdf" gives
            // [lista, "a.pdf"], while no file gives [lista].
            if (!string.IsNullOrEmpty(nomefile)) numeroparametri = numeroparametri + 1;
            var parametri = new object[numeroparametri];
            parametri[0] = lista;
            if (!string.IsNullOrEmpty(nomefile)) parametri[1] = nomefile;
            objMethobInfo.Invoke(chiamante, parametri);
        }

       

        /// <summary>
        /// Restituisce il metodo indicato (per le personalizzazioni)
        /// </summary>
        public static MethodInfo RichiamoMetodo(object lista, string classe, string metodo)
        {
            Varie.RiposizionaDirectory();
            var nomefile = "LibreriaStampe.dll";
            // With licence "54" the customized file name becomes LibreriaStampe54.dll.
            var nomefilepersonalizzato = "LibreriaStampe" + InfoGlobali.LicenzaUso.Trim() + ".dll";
            var percorso = Environment.CurrentDirectory + @"\" + nomefile;
            var percorsopersonalizzato = Environment.CurrentDirectory + @"\" + nomefilepersonalizzato;
            if (InfoGlobali.ModalitaDebug)
            {
                percorsopersonalizzato = Environment.CurrentDirectory + InfoGlobali.PathDebug + "..\\LibreriaStampe.core\\LibreriaStampe" + InfoGlobali.LicenzaUso.Trim() + "\\bin\\debug\\" + InfoGlobali.Framework + nomefilepersonalizzato;
                percorso = Environment.CurrentDirectory + InfoGlobali.PathDebug + "LibreriaStampe\\bin\\debug\\" + InfoGlobali.Framework + nomefile;
            }
            // For this branch lista must be an ObservableCollection<ContiHotel> with at least one
            // element, otherwise the cast or the index throws. The database match ignores case.
            if (metodo == "StampaDocumento" && classe == "Hotel.ContoHotel" && InfoGlobali.LicenzaUso == "54" && InfoGlobali.DatabaseCorrente.ToLower().Contains("seduction"))
            {
                var reg = ((ObservableCollection<ContiHotel>)lista)[0];
                if ((reg.TipoDocumento == "FT") || (reg.TipoDocumento == "NC"))
                    metodo = metodo.Replace("StampaDocumento", "StampaFatturaSeduction");
            }
            else if (metodo == "StampaDocumento" && (classe == "Hotel.ContoHotel" || classe == "Hotel.ContoRistorante"))
            {
                var conto = ((ObservableCollection<ContiHotel>)lista)[0];
                // Only accounts dated 2019 or later with type FT or NC switch to StampaFattura. A
                // ContoRistorante under licence 54 also lands here, because the branch above only
                // handles ContoHotel.
                if ((conto.DataDocumento.Year >= 2019) && ((conto.TipoDocumento == "FT") || (conto.TipoDocumento == "NC")))
                    metodo = metodo.Replace("StampaDocumento", "StampaFattura");
            }
            // The customer library wins only when bridator file exists and also holds the class and
            // method; otherwise the standard library is used.
            if ((File.Exists(percorsopersonalizzato)) && (EsisteMetodo(percorsopersonalizzato, classe, metodo) != null))
            {
                //si escludono i nostri test
                if (!((InfoGlobali.ModalitaDebug) && (InfoGlobali.ModuloUtente == 3) && (InfoGlobali.LicenzaUso == "9999")))
                    percorso = percorsopersonalizzato;
            }
            // When the standard library lacks the class or method, the result is null and the
            // invoking overloads return without doing anything.
            var classeeseguire = EsisteMetodo(percorso, classe, metodo);
            if (classeeseguire == null) return null;
            // GetMethod compares names exactly, while EsisteMetodo ignores case, so a name that
            // differs only in case yields null here.
            var objMethobInfo = classeeseguire.GetMethod(metodo);
            return objMethobInfo;
        }

        /// <summary>
        /// Controlla se al percorso indicato, al namespace indicato, vi è il metodo richiesto. Se non ci dovesse essere, restituisce null
        /// </summary>
        private static Type EsisteMetodo(string percorso, string classe, string metodo)
        {
            // LoadFrom throws if the file at the path is missing, which matters for the standard
            // path because its existence is never checked.
            var assemblyfile = System.Reflection.Assembly.LoadFrom(percorso);
            AppDomain.CurrentDomain.Load(assemblyfile.GetName());
            Type classeeseguire = null;
            foreach (var t in assemblyfile.GetTypes())
            {
                // The match is a substring test, and the first matching type in GetTypes order
                // wins. For example, "Hotel.ContoHotel" matches "...Hotel.ContoHotel.Metodi".
                if (t.FullName.Contains(classe + ".Metodi"))
                {
                    classeeseguire = t;
                    break;
                }
            }
            //se la classe è stata trovata, controlla se il metodo è presente
            if (classeeseguire != null)
            {
                var trovato = false;
                foreach (var nomemetodo in classeeseguire.GetMethods())
                {
                    // Only public methods are searched, and names are compared without regard to
                    // case.
                    if (nomemetodo.Name.ToLower() == metodo.ToLower())
                        trovato = true;
                }
                //se il metodo non è stato trovato, si elimina la classe trovata
                if (!trovato) classeeseguire = null;
            }
            return classeeseguire;
        }
        #endregion
    }
}
