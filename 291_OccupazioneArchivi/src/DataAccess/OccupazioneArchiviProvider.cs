/*
 * Counts payroll slips per company and activity for a print report, and lists the studios that can
 * narrow it. GetDatiStampa turns the chosen period into an integer range of year*100+month values,
 * groups the slips in the database, and then resolves each company's name and studio and each
 * activity's description through the two private lookups. Each lookup opens its own context per
 * row. The rows can then be narrowed to one studio and are sorted. GetStudio returns the studios
 * with a blank Id 0 entry first, the same 0 that GetDatiStampa treats as no studio filter.
 */
using System;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using System.Collections.ObjectModel;
using System.Linq;
using OccupazioneArchivi.Model;
using Controlli;
namespace OccupazioneArchivi.DataAccess
{
    public class OccupazioneArchiviProvider
    {
        /// <summary>
        /// AziendaCorrente null means all companies, and idstudio 0 means all studios. The result
        /// is a fresh, sorted collection.
        /// </summary>
        internal ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi> GetDatiStampa(Aziende AziendaCorrente, Tabelle TipoStampa, int MeseStampa, int AnnoStampa, int idstudio)
        {
            int meseinizio = 0;
            int mesefine = 0;
            ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi> d = new ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Id 0 covers a single month. Every other id covers the whole year, so year Y and
                // month 5 give Y*100+5 for both ends, while a yearly print spans Y*100+1 to
                // Y*100+12.
                if (TipoStampa.Id == 0)
                {
                    meseinizio = AnnoStampa * 100 + MeseStampa;
                    mesefine = meseinizio;
                }
                else
                {
                    meseinizio = AnnoStampa * 100 + 1;
                    mesefine = AnnoStampa * 100 + 12;
                }
                // Ids 0 and 2 keep the month in the grouping key, giving one row per company,
                // activity and month. Id 1 totals the whole range per company and activity. Any
                // other id adds nothing and returns an empty collection.
                switch (TipoStampa.Id)
                {
                    case 0:
                    case 2:
                        var query = db.cedolini.Where(cedo => cedo.cedolinitipi.MeseCompetenza >= meseinizio && cedo.cedolinitipi.MeseCompetenza <= mesefine)
                      .GroupBy(cedo => new
                      {
                          idazienda = cedo.rapportilavorovarianti.aziendeattivita.IdAziende,
                          idattivita = cedo.rapportilavorovarianti.aziendeattivita.Id,
                          mese = cedo.cedolinitipi.MeseCompetenza
                      })
                      .Select(totali => new
                      {
                          idazienda = totali.Key.idazienda,
                          idattivita = totali.Key.idattivita,
                          mese = totali.Key.mese,
                          totale = totali.Count()
                      });

                        // The company filter is applied after grouping on the projected idazienda,
                        // so it still becomes part of the single database query that runs when the
                        // loop enumerates it.
                        if (AziendaCorrente != null) query = query.Where(x => x.idazienda == AziendaCorrente.Id);

                        // Mese is read from characters 4 and 5 of the period, so the value must
                        // have six digits. For example, a value ending in 05 gives month 5.
                        foreach (var item in query)
                        {
                            d.Add(new OccupazioneArchivi.Model.OccupazioneArchivi()
                            {
                                Azienda = getragionprinevane(item.idazienda, out int? studio),
                                Studio = studio,
                                Attivita = getdescrizioneattivita(item.idattivita),
                                Mese = Convert.ToInt16(item.mese.ToString().Substring(4, 2)),
                                NumeroCedolini = item.totale
                            });
                        }
                        break;
                    case 1:
                        var query2 = db.cedolini.Where(cedo => cedo.cedolinitipi.MeseCompetenza >= meseinizio && cedo.cedolinitipi.MeseCompetenza <= mesefine)
                          .GroupBy(cedo => new
                          {
                              idazienda = cedo.rapportilavorovarianti.aziendeattivita.IdAziende,
                              idattivita = cedo.rapportilavorovarianti.aziendeattivita.Id
                          })
                          .Select(totali => new
                          {
                              idazienda = totali.Key.idazienda,
                              idattivita = totali.Key.idattivita,
                              totale = totali.Count()
                          });
                        // The company filter works the same way as in the monthly branch.
                        if (AziendaCorrente != null) query2 = query2.Where(x => x.idazienda == AziendaCorrente.Id);
                        foreach (var item in query2)
                        {
                            // Mese is never set here, so all yearly rows share bridator default value.
                            // Sorting then falls through to company and activity.
                            d.Add(new OccupazioneArchivi.Model.OccupazioneArchivi()
                            {
                                Azienda = getragionprinevane(item.idazienda, out int? studio),
                                Studio = studio,
                                Attivita = getdescrizioneattivita(item.idattivita),
                                NumeroCedolini = item.totale
                            });
                        }
                        break;
                    default:
                        break;
                }
                // This runs after the per-row lookups, so companies whose studio is null drop out
                // whenever a studio is chosen.
                if (idstudio != 0) d = new ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi>(d.Where(x => x.Studio == idstudio));
                // The sort is by month, then company display name, then activity description.
                return new ObservableCollection<OccupazioneArchivi.Model.OccupazioneArchivi>(d.OrderBy(x => x.Mese).ThenBy(x => x.Azienda).ThenBy(x => x.Attivita));
            }
        }
        /// <summary>
        /// Returns the company's display name and reports its studio through the out parameter.
        /// First throws if no company has this id. The Include loads the linked anagrafica that the
        /// next lines read.
        /// </summary>
        private string getragionprinevane(int idazienda, out int? studio)
        {
            string rs = string.Empty;
            Libreria.Model.aziende aziende;
            studio = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                aziende = db.aziende.Include("anagrafica").First(x => x.Id == idazienda);
                rs = aziende.anagrafica.RagionprineVane;
                // Only when the global licence value equals this specific code is the tax code
                // appended to the name, which also changes the sort order.
                if (Libreria.InfoGlobali.LicenzaUso=="649") rs = $"{rs} (C.F.{aziende.anagrafica.CodiceFiscale})";
                studio = aziende.Studio;

            }
            return rs;
        }
        /// <summary>
        /// Like the company lookup, this throws when no activity has the given id.
        /// </summary>
        private string getdescrizioneattivita(int idattivita)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                aziendeattivita aa = db.aziendeattivita.First(x => x.Id == idattivita);
                return aa.Descrizione;
            }
        }
        public ObservableCollection<Studio> GetStudio()
        {
            ObservableCollection<Studio> d = new ObservableCollection<Studio>();
            d.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in db.studio.Include("anagrafica"))
                {
                    Studio s = new Studio();
                    // Copies the matching properties first. The name, tax code and full anagrafica
                    // are then filled in separately from the linked record.
                    Libreria.GestioneDB.CopiaProprieta(item, s);
                    s.RagionprineVane = item.anagrafica.RagionprineVane;
                    s.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    s.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    d.Add(s);
                }
            }
            // The blank entry is inserted after the loop so it always sits at index 0, ahead of
            // every studio read from the database.
            d.Insert(0, new Studio()
            {
                Id = 0,
                RagionprineVane = "",
                Anagrafica = new Anagrafica()
            });
            return d;
        }
    }
}
