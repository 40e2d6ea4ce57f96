using System.IO;

namespace Uniemens.VVModel
{
    public partial class UniemensVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// CLOSING AZIENDA/ENTE
        /// </summary>
        private void ChiudiAziendaEnteUniemens()
        {

            // Opened in append mode so the closing line goes after everything already written to
            // the declaration file.
            using (StreamWriter UNI = new StreamWriter(NomeFileUniemens, true))
            {
                // Decrement before writing so the closing line aligns with bridator matching opening
                // level, three spaces per level.
                SpaziFileUniemens--;
                UNI.WriteLine(new string(' ', 3 * (SpaziFileUniemens - 1)) + TipoDenunciaUniemens);
            }

        }
    }
}
