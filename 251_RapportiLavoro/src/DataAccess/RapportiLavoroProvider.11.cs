using RapportiLavoro.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace RapportiLavoro.DataAccess
{
    /// <summary>
    /// Classe di accesso a dati sui rapporti di lavoro
    /// </summary>
    public partial class RapportiLavoroProvider
    {
        /// <summary>
        /// Metodo che restituisce gli id dei rapporti di lavoro di un dipendente in un'azienda
        /// </summary>
        /// <param name="iddipendente"></param>
        /// <param name="idazienda"></param>
        /// <returns></returns>
        internal ObservableCollection<int> GetIdRapporti(int iddipendente, int idazienda)
        {
            using (LibreriaDBContext libreriaDB = new())
            {
                // The collection constructor runs the query here, before the context is disposed,
                // so the caller gets loaded ids and an empty collection when nothing matches.
                return new(from x in libreriaDB.rapportilavoro where x.IdAnagrafica == iddipendente && x.IdAzienda == idazienda select x.Id);
            }
        }
        /// <summary>
        /// Metodo che aggiorna importo extra
        /// </summary>
        /// <param name="DatiExtra"></param>
        internal void AggiornaImportiExtra(ObservableCollection<DatiPerImporti> DatiExtra)
        {
            using (LibreriaDBContext libreriaDB = new())
            {
                foreach (var item in DatiExtra)
                {
                    // This runs one query per item. Ids with no matching row are skipped. If an id
                    // appears twice, the context returns the same tracked entity, so the later
                    // amount wins.
                    var dato = libreriaDB.rapportilavoro.FirstOrDefault(x => x.Id == item.IdRapportoLavoro);
                    if (dato != null)
                        dato.ImportoExtra = item.ImportoExtra;

                }
                // A single save after the loop writes every changed amount together.
                GestioneDB.Salvadati(libreriaDB);
            }
        }
        /// <summary>
        /// Metodo che controlla se esiste già un rapporto di lavoro
        /// </summary>
        /// <param name="idazienda"></param>
        /// <param name="idanagrafica"></param>
        /// <param name="DataUnilav"></param>
        /// <returns></returns>
        internal bool EsisteRapporto(int idazienda, int idanagrafica, DateTime DataUnilav)
        {
            using (LibreriaDBContext libreriaDB = new())
            {
                // The hiring date must equal DataUnilav exactly, including any time part.
                return libreriaDB.rapportilavoro.FirstOrDefault(x => x.IdAzienda == idazienda && x.IdAnagrafica == idanagrafica
                && x.DataAssunzione == DataUnilav) != null;
            }
        }
    }
}
