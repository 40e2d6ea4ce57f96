/*
 * Copies the Selezione flag of each listed employment relationship onto the matching stored
 * relationship row as its swDeduzioneIrapStagionali value, using one database context for the
 * whole update.
 */
using static Libreria.Helper;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Controlli;
using System.Collections.ObjectModel;
using System.Windows;
using System.Collections.Immutable;
using GestioneAnagrafica;
using Irap.Model;

namespace Irap.DataAccess
{
    public partial class IrapProvider : ZENRELORModel
    {
        internal void AggiornaStagionali(ObservableCollection<Anagrafiche> listaAnagrafiche)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                foreach (Anagrafiche itema in listaAnagrafiche)
                {
                    foreach (Rapporti itemr in itema.ListaRapportiLavoro.Where(s => s.Selezione == true || s.Selezione == false))
                    {
                        // Rows are matched by Id, and a relationship with no stored row is skipped
                        // without error.
                        var c = dbContext.rapportilavoro.FirstOrDefault(x => x.Id == itemr.Id);
                        if (c != null)
                        {
                            c.swDeduzioneIrapStagionali = itemr.Selezione;
                            // Saving inside the loop writes each row straight away, so rows saved
                            // before a failing save stay written.
                            dbContext.SaveChanges();
                        }
                    }
                }
            }
        }
    }
}
