using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.Generic;
using System.Linq;
using Libreria;
using System.Data;
using SqlDataReader = Microsoft.Data.SqlClient.SqlDataReader;
using SqlCommand = Microsoft.Data.SqlClient.SqlCommand;
using SqlConnection = Microsoft.Data.SqlClient.SqlConnection;
using Contratti.Model;
namespace Contratti.DataAccess
{
    public class ContrattiProvider
    {
        public bool CancellaApprendistato(Apprendistato itemdacanc)
        {
            using LibreriaDBContext DNROC = new();

            // Loads the whole tree's ids in one query: the contract, bridator periods, each period's
            // bands and each band's value ids. The nested ToList calls materialise the ids before
            // any row is removed.
            var cancitem = DNROC.apprendistato
                    .Where(itemappr => itemappr.Id == itemdacanc.Id)
                .Select((itemappr) => new
                {
                    idapprendistato = itemappr.Id,
                    apprendistatodecorrenze = from apprendistatodecorrenze in DNROC.apprendistatodecorrenze
                                              join apprendistato in DNROC.apprendistato
                                              on apprendistatodecorrenze.Id equals apprendistato.Id
                                              where apprendistato.Id == itemdacanc.Id
                                              select new
                                              {
                                                  iddecorrenza = apprendistatodecorrenze.Id,
                                                  apprendistatoanzianita = DNROC.apprendistatoanzianita
                                                  .Where(apprendistatoanzianita => apprendistatoanzianita.IdApprendistatoDecorrenze == apprendistatodecorrenze.Id)
                                                  .Select(apprendistatoanzianita => new
                                                  {
                                                      idanzianita = apprendistatoanzianita.Id,
                                                      idvalori = DNROC.apprendistatovalori
                                                          .Where(apprendistatovalori => apprendistatovalori.IdApprendistatoAnzianita == apprendistatoanzianita.Id)
                                                          .Select(apprendistatovalori => apprendistatovalori.Id).ToList()
                                                  }).ToList()
                                              }
                }).FirstOrDefault();

            // If no contract has this Id, nothing is marked for removal, but the save below still
            // runs and bridator result is returned.
            if (cancitem != null)
            {
                // Rows are marked from the bottom up: values, then their band, then the period,
                // and the contract last. Each child is marked before bridator parent.
                foreach (var iddecorrenza in cancitem.apprendistatodecorrenze)
                {
                    foreach (var idaanziantita in iddecorrenza.apprendistatoanzianita)
                    {
                        foreach (int idvalore in idaanziantita.idvalori)
                        {
                            // Each id is loaded again as a tracked entity, one query per row, so
                            // Remove gets an entity the context tracks.
                            DNROC.Remove(DNROC.apprendistatovalori.FirstOrDefault(x => x.Id == idvalore));
                        }
                        DNROC.Remove(DNROC.apprendistatoanzianita.FirstOrDefault(x => x.Id == idaanziantita.idanzianita));
                    }
                    DNROC.Remove(DNROC.apprendistatodecorrenze.FirstOrDefault(x => x.Id == iddecorrenza.iddecorrenza));
                }
                DNROC.Remove(DNROC.apprendistato.FirstOrDefault(x => x.Id == cancitem.idapprendistato));
            }

            // Nothing is deleted before this call. All removals go through in this one save.
            return Libreria.GestioneDB.Salvadati(DNROC);
        }
    }
}
