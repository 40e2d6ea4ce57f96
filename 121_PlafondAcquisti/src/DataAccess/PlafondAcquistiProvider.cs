/*
 * Loads the activities of the current company for the plafond page and returns them as a bindable
 * list whose first entry is a blank placeholder. Each activity comes with all of its yearly
 * records, read in the same query and copied into model objects, so the view model can pick the
 * record that matches the chosen year.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using PlafondAcquisti.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace PlafondAcquisti.DataAccess
{
    public class PlafondAcquistiProvider
    {
        public PlafondAcquistiProvider()
        {
        }
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            ObservableCollection <Aziendeattivita> newlista = new ObservableCollection<Aziendeattivita>();
            
            // The placeholder has Id 0 and a null ListaEsercizi. The view model skips it when
            // choosing a default activity and checks its Id before touching the yearly list.
            Aziendeattivita ad = new Aziendeattivita();
            newlista.Add(ad);
            using (LibreriaDBContext dbc = new LibreriaDBContext())
            {
                // The query filters on InfoGlobali.IdAziendaCorrente and keeps activities whose
                // swAttivitaNoContabile is null or false, so activities flagged as non-accounting
                // are left out.
                var res = (from attivita in dbc.aziendeattivita
                                 where attivita.IdAziende == InfoGlobali.IdAziendaCorrente
                                && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false)
                                 select new
                                 { 
                                     attivita.Id, 
                                     attivita.Codice, 
                                     attivita.Descrizione,
                                     attivita.DataInizioAttivita,
                                     attivita.DataFineAttivita,
                                     atd = dbc.aziendeattivitadatiannuali.Where(da => da.IdAttivita == attivita.Id).ToList()
                                 }
                                ).ToList();
                foreach (var item in res)
                {
                    ad = new Aziendeattivita();
                    ad.Id = item.Id;
                    ad.Codice = item.Codice;
                    ad.Descrizione = item.Descrizione;
                    ad.DataInizioAttivita = item.DataInizioAttivita;
                    ad.DataFineAttivita = item.DataFineAttivita;
                    // Loaded activities always get a collection here, so it stays empty rather
                    // than null when an activity has no yearly rows.
                    ad.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();
                    foreach (aziendeattivitadatiannuali atd in item.atd)
                    {
                        Aziendeattivitadatiannuali ada = new Aziendeattivitadatiannuali();
                        // Each yearly row is copied with GestioneDB.CopiaProprieta into a fresh
                        // model object before it is added to the activity.
                        GestioneDB.CopiaProprieta(atd, ada);
                        ad.ListaEsercizi.Add(ada);
                    }
                    newlista.Add(ad);
                }
            }

            return newlista;
        }
    }
}
