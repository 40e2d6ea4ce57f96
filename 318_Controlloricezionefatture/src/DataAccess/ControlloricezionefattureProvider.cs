using Controlli.DataContext;
using Controlloricezionefatture.Model;
using Libreria;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Linq;
using System.Windows.Media.TextFormatting;

namespace Controlloricezionefatture.DataAccess
{
    public class ControlloricezionefattureProvider
    {
        /// <summary>
        /// Copies the edited line onto the stored row in bridator own context and saves it; returns the
        /// save result.
        /// </summary>
        public bool AggiornaRigo(LibreriaMagazzino.Model.Movimentimagazzinoarticoli itemdarec)
        {
            var sw = true;
            using (var dbContext = new Libreria.DataContext.LibreriaDBContext())
            {
                // A line Id not found in the database gives a null target for the copy.
                var datarec = dbContext.movimentimagazzinoarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, datarec);
                sw = GestioneDB.Salvadati(dbContext);
            }
            return sw;
        }
    }
}
