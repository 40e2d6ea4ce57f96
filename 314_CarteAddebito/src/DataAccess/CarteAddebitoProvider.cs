/*
 * Reads every accommodation-structure row joined to its company from the database and turns each
 * into a model object that also carries the company code and the activity code. The constructor
 * runs this load once and keeps the result in a private field.
 */
using Libreria.DataContext;
using Libreria.Model;
using CarteAddebito.Model;
using Libreria;
using System.Collections.ObjectModel;
using static Libreria.GestioneDB;
using System.Linq;

namespace CarteAddebito.DataAccess
{
    public class CarteAddebitoProvider
    {
        ObservableCollection<Strutturericettive> listastrutture;

        public CarteAddebitoProvider()
        {
            listastrutture = CaricaStrutture();
        }

        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> listaStrutture = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {

                // The inner join leaves out structures with no matching company. The activity
                // subquery gives null when IdAttivita has no matching row.
                var listastruttureSuDB = (from TSR in DNROC.strutturericettive
                                          join TAzienda in DNROC.aziende on TSR.IdAzienda equals TAzienda.Id
                                          select new { strutturericettive = TSR, CodiceAzienda = TAzienda.Codice, CodiceAttivita = (from z in DNROC.aziendeattivita where (int?)z.Id==TSR.IdAttivita  select z.Codice).FirstOrDefault()  }).ToList();
                foreach (var itStrutture in listastruttureSuDB)
                {
                    Strutturericettive strutCarte = new Strutturericettive();
                    // The two codes are assigned after the copy, so they end up with the joined
                    // values.
                    CopiaProprieta(itStrutture.strutturericettive, strutCarte);
                    strutCarte.CodiceAzienda = itStrutture.CodiceAzienda;
                    strutCarte.CodiceAttivita = itStrutture.CodiceAttivita;
                    listaStrutture.Add(strutCarte);
                }
            }

            // This is an empty collection when the query returns no rows.
            return listaStrutture;
        }
    }
}
