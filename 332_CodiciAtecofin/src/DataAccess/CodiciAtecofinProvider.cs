/*
 * Reads and saves activity code records through a LibreriaFilesContext, copying properties between
 * the database entity and the UI model with GestioneDB.CopiaProprieta. Each call opens and
 * disposes its own context, so no tracked state is kept between calls.
 */
using CodiciAtecofin.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace CodiciAtecofin.DataAccess
{
    public class CodiciAtecofinProvider
    {
        public CodiciAtecofinProvider()
        {
            
        }

        public ObservableCollection<CodiciAtecofin.Model.Atecofin> GetAtecoFin()
        {
            ObservableCollection<CodiciAtecofin.Model.Atecofin> listaateco = new ObservableCollection<CodiciAtecofin.Model.Atecofin>();
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                // Enumerating the set loads every row with no ordering applied, so the list
                // follows whatever order the database returns.
                foreach (Libreria.Model.atecofin ateco in context.atecofin)
                {
                    Atecofin atecovisual = new Atecofin();
                    GestioneDB.CopiaProprieta(ateco, atecovisual);
                    listaateco.Add(atecovisual);
                }
            }
            return listaateco;
        }

        public void putAtecoFin(CodiciAtecofin.Model.Atecofin ateco)
        {
            using (LibreriaFilesContext context = new LibreriaFilesContext())
            {
                Libreria.Model.atecofin atecoctx = new Libreria.Model.atecofin();
                // An Id of zero means a new record: the empty entity is added first and then
                // filled. Any other Id must exist, because First throws when no row matches.
                if (ateco.Id != 0) atecoctx = context.atecofin.First(x => x.Id == ateco.Id);
                else context.atecofin.Add(atecoctx);
                GestioneDB.CopiaProprieta(ateco, atecoctx);
                context.SaveChanges();
            }
        }
    }
}
