/*
 * Lists the variant periods of a work relationship ordered by Decorrenza, or fetches one by Id.
 * Both overloads build each result through CreaAttivita from the row's Id.
 */
using System.Linq;
using System.Collections.ObjectModel;
using RapportiLavoro.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        public ObservableCollection<Rapportilavorovarianti> GetAttivita(Rapportilavoro rapporto)
        {
            ObservableCollection<Rapportilavorovarianti> listaritorno = new ObservableCollection<Rapportilavorovarianti>();
            using (var dbint = new LibreriaDBContext())
            {
                var q = dbint.rapportilavorovarianti.Where(x => x.IdRapportoLavoro == rapporto.Id).OrderBy(x => x.Decorrenza);
                foreach (var item in q)
                {
                    // Only the row's Id is used here: CreaAttivita is handed the Id, not the
                    // loaded row.
                    listaritorno.Add(CreaAttivita(item.Id));
                }
            }
            return listaritorno;
        }

        public Rapportilavorovarianti GetAttivita(int idrapportolavorovarianti)
        {
            using (var dbint = new LibreriaDBContext())
            {
                var dbitem=dbint.rapportilavorovarianti.FirstOrDefault(x => x.Id == idrapportolavorovarianti);
               if(dbitem!=null)          
                    return CreaAttivita(dbitem.Id);
            }
            // An unknown Id returns null.
            return null;
        }
    }
}
