/*
 * Loads data for display as ObservableCollection objects, opening a new LibreriaDBContext for each
 * call and disposing it before returning. CaricaAttivita reads every aziendeattivita row.
 * CaricaDipendenti takes an activity Id and lists the employment records linked to it. The two
 * methods share no state.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Tabulato.Model;
using Libreria;
using Libreria.Model;
using Libreria.DataContext;

namespace Tabulato.DataAccess
{
    public class TabulatoProvider
    {
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> listaditabella = new ObservableCollection<Aziendeattivita>();

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var query = context.aziendeattivita.Select(aziendeatt => new { aziendeatt.Codice, aziendeatt.Descrizione, aziendeatt.Id, aziendeatt.IdAziende, aziendeatt.DataInizioAttivita, aziendeatt.DataFineAttivita });

                // Enumerating here runs the query, so this loop must stay inside the using block
                // while the context is still open.
                foreach (var item in query)
                {
                    Aziendeattivita obj = new Aziendeattivita();

                    // Each projected row carries only six columns and is passed, along with a new
                    // empty Aziendeattivita, to GestioneDB.CopiaProprieta.
                    GestioneDB.CopiaProprieta(item, obj);

                    listaditabella.Add(obj);
                }

            }

            return listaditabella;
        }

        public ObservableCollection<Dipendenti> CaricaDipendenti(int idaziendeattivita)
        {
            ObservableCollection<Dipendenti> result;

            List<Dipendenti> query;

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // This is an inner join, so a variant with no matching rapportilavoro row is
                // dropped. A hire with several variants for this activity yields one Dipendenti
                // per variant. DataAssunzione comes from the variant's Decorrenza.
                query = context.rapportilavorovarianti.Join(context.rapportilavoro, Trlv => Trlv.IdRapportoLavoro, Trl => Trl.Id, (Trlv, Trl) => new { Trlv, Trl })
                    .Where(x => x.Trlv.IdAziendeAttivita == idaziendeattivita)
                    .Select(x => new Dipendenti
                    {
                        Nome = x.Trl.anagrafica.RagionprineVane,
                        Progressivo = x.Trl.ProgressivoAssunzione,
                        DataAssunzione = x.Trlv.Decorrenza,
                        DataLicenziamento = x.Trl.DataLicenziamento,
                    })
                    .ToList();

            }

            // ToList has already run the query before the context was disposed. An id with no
            // matches gives an empty collection, not null.
            result = new ObservableCollection<Dipendenti>(query);

            return result;

        }
    }
}
