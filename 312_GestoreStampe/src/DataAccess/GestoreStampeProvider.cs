/*
 * Loads the print manager's data from the database into observable model lists: offices with their
 * registry data, contract types, the companies of an office that have an email address, and one
 * company's zip password. Each method opens its own LibreriaDBContext and disposes it before
 * returning, so the returned objects are plain models not bound to any context. GestoreStampeVVM
 * calls GetStudio when it is constructed and the other loaders when it builds its selectable
 * company list.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestoreStampe.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestoreStampe.DataAccess
{
    public class GestoreStampeProvider
    {
        /// <summary>
        /// Reads every office with bridator registry record; each item also triggers an extra registry
        /// lookup through GetAnagrafica.
        /// </summary>
        public ObservableCollection<GestoreStampe.Model.Studio> GetStudio()
        {
            var listafasi = new ObservableCollection<GestoreStampe.Model.Studio>();
            listafasi.Clear();
            using (var ctx = new LibreriaDBContext())
            {
                // Include loads the linked registry row in the same query, so the two name fields
                // below can read item.anagrafica without another round trip.
                foreach (var item in ctx.studio.Include(x => x.anagrafica))
                {
                    var itemc = new GestoreStampe.Model.Studio();
                    // CopiaProprieta fills the model from the entity first, and the name and tax
                    // code are then taken from the registry row.
                    GestioneDB.CopiaProprieta(item, itemc);
                    itemc.RagionprineVane = item.anagrafica.RagionprineVane;
                    itemc.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    itemc.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    listafasi.Add(itemc);
                }
            }
            return listafasi;
        }

        internal ObservableCollection<GestoreStampe.Model.Contratti> CaricaContratti()
        {
            var listafasi = new ObservableCollection<GestoreStampe.Model.Contratti>();
            listafasi.Clear();
            using (var ctx = new LibreriaDBContext())
            {
                // Each contract row is copied into a new model, so Selezione starts false on every
                // contract type.
                foreach (var item in ctx.contratti)
                {
                    var itemc = new GestoreStampe.Model.Contratti();
                    GestioneDB.CopiaProprieta(item, itemc);
                    listafasi.Add(itemc);
                }
            }
            return listafasi;
        }

        internal ObservableCollection<GestoreStampe.Model.Aziende> CaricaAziendeSelezionate(int idstudio)
        {
            var listafasi = new ObservableCollection<GestoreStampe.Model.Aziende>();
            listafasi.Clear();
            using (var ctx = new LibreriaDBContext())
            {
                // The string paths load each company's registry row, its activities and each
                // activity's contracts in one query. The office and email checks below then run in
                // memory over every company.
                foreach (var item in ctx.aziende.Include("anagrafica").Include("aziendeattivita").Include("aziendeattivita.aziendeattivitacontratti"))
                {
                    // An idstudio of 0 keeps every office, which matches the Id 0 entry the view
                    // model puts at the top of its office list. Any other value keeps only
                    // companies whose Studio equals it.
                    if (idstudio == 0 || item.Studio == idstudio)
                    {
                        // Companies with no registry row or an empty email address are left out.
                        if (item.anagrafica != null && !string.IsNullOrEmpty(item.anagrafica.IndirizzoEmail))
                        {
                            var itemc = new GestoreStampe.Model.Aziende
                            {
                                Id = item.Id,
                                Codice = item.Codice,
                                RagionprineVane = item.anagrafica.RagionprineVane,
                                Email = item.anagrafica.IndirizzoEmail,
                                EmailFiscalista = item.EmailFiscalista,
                                DataInizio = item.StudioInizioRapporto,
                                DataFine = item.StudioFineRapporto,
                                Contratti = new System.Collections.Generic.List<int>()
                            };
                            foreach (var itemab in item.aziendeattivita)
                            {
                                foreach (var itemcontratto in itemab.aziendeattivitacontratti)
                                {
                                    // FirstOrDefault returns 0 when the id is absent, so each
                                    // contract id is added once. For example, activities with
                                    // contracts 3,7 and 7 give the list 3,7.
                                    if (itemc.Contratti.FirstOrDefault(x => x == itemcontratto.IdContratto) == 0)
                                        itemc.Contratti.Add(itemcontratto.IdContratto);
                                }
                            }
                            listafasi.Add(itemc);
                        }
                    }
                }
            }
            return listafasi;
        }

        /// <summary>
        /// Returns the PasswordZip of the company whose Id matches.
        /// </summary>
        internal string GetPasswordzip(int id)
        {
            using (var ctx = new LibreriaDBContext())
            {
                return ctx.aziende.FirstOrDefault(x => x.Id == id).PasswordZip;
            }          
        }
    }
}
