using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using System;
using System.Linq;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM
    {
        // ***** FUNZIONAMENTO DISTINTE BASE
        private bool AbilitaAggiornaDbCommand()
        {
            // Saving needs a valid row that does not use the current article as bridator own component
            // and does not repeat another row's parent and component pair. The pair check is
            // skipped while IdArticolo is 0.
            bool result = false;

            if (ItemDbCorrente != null && ItemDbCorrente != null)
            {
                ItemDbCorrente.IsDuplicate = false;
                int contaDuplicati = 0;

                if (ItemDbCorrente.IdArticolo != 0)
                    contaDuplicati = ItemCorrente.ListaDistintaBase.Where(x => (x.Id != ItemDbCorrente.Id) & (x.IdArticolo == ItemDbCorrente.IdArticolo & x.IdArticoloFiglio == ItemDbCorrente.IdArticoloFiglio)).Count();

                result = ItemDbCorrente.IsValid;
                
                if (ItemDbCorrente.IdArticoloFiglio == ItemCorrente.Id)
                    result = false;

                if (contaDuplicati != 0)
                {
                    result = false;
                    ItemDbCorrente.IsDuplicate = true;
                }
            }

            return result;
        }

        /// <summary>
        /// Only rows already stored can be deleted; Id 0 means the row is unsaved.
        /// </summary>
        private bool AbilitaCancellaDbCommand()
        {
            bool result = false;

            if (ItemDbCorrente != null && ItemDbCorrente != null)
            {
                if (ItemDbCorrente.Id == 0)
                    result = false;
                else
                    result = true;
            }
            return result;
        }
    }
}
