/*
 * Loads every accommodation structure together with its company, activity, the activity's site and
 * that site's registry record, and maps each into a model object for an observable collection.
 * Matching properties are copied generically, then the company and activity codes and the site's
 * legal address, municipality and province are filled in when the related records exist.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;
using ModelSituazioneCamere = SituazioneCamere.Model;

namespace SituazioneCamere.DataAccess
{
    /// <summary>
    /// Provider per i dati della form di Situazione Camere
    /// </summary>
    public partial class SituazioneCamereProvider
    {
        /// <summary>
        /// Metodo che carica dal database la collection observable di strutture
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<ModelSituazioneCamere.Strutturericettive> CaricaStrutture()
        {
            var ListaSituazione = new ObservableCollection<ModelSituazioneCamere.Strutturericettive>();
            using (LibreriaDBContext ctx = new())
            {
                // The Include chain loads the related rows in the same query, so the checks below
                // can read them inside this context.
                foreach (var item in ctx.strutturericettive.Include(x => x.aziendeattivita).Include(x => x.aziende).
                    Include(x => x.aziendeattivita.aziendesedi).Include(x=>x.aziendeattivita.aziendesedi.anagrafica))
                {
                    var temp = new ModelSituazioneCamere.Strutturericettive();
                    GestioneDB.CopiaProprieta(item, temp);
                    if(item.aziende != null)
                        temp.CodiceAzienda = item.aziende.Codice;
                    if(item.aziendeattivita != null)
                    {
                        temp.CodiceAttivita = item.aziendeattivita.Codice;
                        // The address fields are set only when the site has a legal municipality
                        // code; otherwise they keep whatever the copy step left.
                        if(item.aziendeattivita.aziendesedi != null && !string.IsNullOrEmpty(item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale))
                        {
                            var temp2 = GestioneAnagraficaProvider.GetAnagrafica(item.aziendeattivita.aziendesedi.anagrafica.Id);
                            temp.IndirizzoSede = temp2.IndirizzoLegaleCompleto;
                            // First throws if no municipality in the shared list has this
                            // cadastral code.
                            temp.ComuneSede = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).Descrizione;
                            temp.ProvinciaSede = RicercaComuneProvider.ListaComuni.First(x => x.CodiceCatastale == item.aziendeattivita.aziendesedi.anagrafica.ComuneLegale).CodiceAuto;
                        }
                    }
                    ListaSituazione.Add(temp);
                }
            }
            // Empty when the table has no rows.
            return ListaSituazione;
        }
    }
}
