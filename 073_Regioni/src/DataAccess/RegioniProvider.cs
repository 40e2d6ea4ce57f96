/*
 * Loads every row of context.regioni into model objects held in one observable collection.
 * GetRegioni refills that collection on each call and returns it.
 */
using System.Collections.ObjectModel;
using Libreria.Model;
using Libreria.DataContext;

namespace Regioni.DataAccess
{
    public class RegioniProvider
    {
        ObservableCollection<Regioni.Model.Regioni> listaRegioni = new ObservableCollection<Regioni.Model.Regioni>();

        public RegioniProvider() { }

        private void CaricaDati()
        {
            // Clearing instead of replacing keeps the instance that callers already hold, so a
            // repeated call refreshes it without duplicating rows.
            listaRegioni.Clear();
            using (var context = new LibreriaFilesContext())
            {
                foreach (regioni regio in context.regioni)
                {
                    // Each field is copied into a new model object, so the list stays usable after
                    // the using block disposes the context.
                    Model.Regioni f = new Regioni.Model.Regioni();
                    f.Id = regio.Id;
                    f.Descrizione = regio.Descrizione;
                    f.CodiceErario = regio.CodiceErario;
                    f.CodiceIstat = regio.CodiceIstat;                
                    listaRegioni.Add(f);
                }

            }
        }

        public ObservableCollection<Regioni.Model.Regioni> GetRegioni()
        {
            CaricaDati();
            return listaRegioni;
        }


    }
}
