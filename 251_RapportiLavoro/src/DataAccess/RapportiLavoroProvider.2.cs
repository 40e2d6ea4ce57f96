/*
 * Builds selection lists for work contracts and companies. Each querying method opens its own
 * LibreriaDBContext, filters one table by a contract or company id, and copies the needed columns
 * into new model objects gathered in an ObservableCollection. Some lists put an empty item at the
 * front of the database rows. The parameterless getters run no query and return collections held
 * in fields of the partial class.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace RapportiLavoro.DataAccess
{
    public partial class RapportiLavoroProvider
    {
        public ObservableCollection<Integrazioni> GetIntegrazioni(int idcontratto)
        {
            var vm = new ObservableCollection<Integrazioni>();
            // The empty Integrazioni goes in first, so it stays at index 0. If the contract has no
            // rows, the list still holds this one item.
            vm.Add(new Integrazioni());

            using (var VDB = new LibreriaDBContext())
            {
                // Only Id and Descrizione are projected. ToList reads all rows while the context
                // is still open.
                foreach (var x in VDB.integrazioni.Where(integrazioni => integrazioni.IdContratto == idcontratto)
                                                 .Select(integrazioni => new { integrazioni.Id, integrazioni.Descrizione }).ToList())
                {
                    var VED = new Integrazioni
                    {
                        Id = x.Id,
                        Descrizione = x.Descrizione
                    };
                    vm.Add(VED);
                }
            }
            return vm;
        }
        public ObservableCollection<Apprendistato> GetApprendistati(int idcontratto)
        {
            var vm = new ObservableCollection<Apprendistato>();
            using (var VDB = new LibreriaDBContext())
            {
                // This list also starts with an empty Apprendistato, placed before the query runs.
                vm.Add(new Apprendistato());
                foreach (var apprendistato in VDB.apprendistato.Where(apprendistato => apprendistato.IdContratto == idcontratto).ToList())
                {
                    var VED = new Apprendistato
                    {
                        Id = apprendistato.Id,
                        Descrizione = apprendistato.Descrizione
                    };
                    vm.Add(VED);
                }
            }
            return vm;
        }
        public ObservableCollection<AziendeInailPosizioni> GetPosizioniInail(int idazienda)
        {
            // There is no empty item here. A company with no positions gives an empty collection,
            // and DataChiusura is copied alongside the description.
            var vm = new ObservableCollection<AziendeInailPosizioni>();
            using (var VDB = new LibreriaDBContext())
            {

                foreach (var aziendeinailposizioni in VDB.aziendeinailposizioni.Where(aziendeinailposizioni => aziendeinailposizioni.IdAzienda == idazienda)
                                                 .ToList())
                {
                    var VED = new AziendeInailPosizioni
                    {
                        Id = aziendeinailposizioni.Id,
                        Descrizione = aziendeinailposizioni.Descrizione,
                        DataChiusura = aziendeinailposizioni.DataChiusura
                    };
                    vm.Add(VED);
                }
            }
            return vm;

        }
        public ObservableCollection<AziendaAttivita> GetAttivitaAziendali()
        {
            // Returns the field itself, not a copy, so every caller shares the same collection
            // instance and sees changes made to it.
            return listaattivitaaziendali;
        }
        public ObservableCollection<AziendaAttivita> GetAttivitaAziendali(int idazienda)
        {
            var vm = new ObservableCollection<AziendaAttivita>();
            var attivitaazienda = new ObservableCollection<AziendaAttivita>();
            using (var VDB = new LibreriaDBContext())
            {
                // The query is built here but runs only when ToList is called in the loop below.
                var att = VDB.aziendeattivita.Where(attiv => attiv.IdAziende == idazienda);
                foreach (var x in att.ToList())
                {
                    var azatt = new AziendaAttivita();
                    // The database entity and a fresh model object are passed to
                    // GestioneDB.CopiaProprieta.
                    GestioneDB.CopiaProprieta(x, azatt);
                    vm.Add(azatt);
                }
                // The return is inside the using block, so the context is disposed after the list
                // is complete.
                return vm;
            }
        }
        public AziendaAttivita GetAttivitaAziendale(int idattivita)
        {
            using (var VDB = new LibreriaDBContext())
            {
                var att = VDB.aziendeattivita.FirstOrDefault(x => x.Id == idattivita);
                // If no activity has this id, the method returns null instead of an empty object.
                if (att == null) return null;

                var azatt = new AziendaAttivita();
                GestioneDB.CopiaProprieta(att, azatt);
                return azatt;
            }
        }
        private ObservableCollection<CentroDiCosto> getcentridicosto()
        {
            var vm = new ObservableCollection<CentroDiCosto>();
            using (var VDB = new LibreriaDBContext())
            {
                vm.Add(new CentroDiCosto());
                // The rows are enumerated straight from the query, without ToList. The whole loop
                // runs inside the using block, so the context is open for the entire read. The
                // sort by Descrizione comes after the empty item, which therefore stays first.
                foreach (var x in VDB.centricosto.OrderBy(x => x.Descrizione))
                {
                    var centro = new CentroDiCosto
                    {
                        Id = x.Id,
                        Descrizione = x.Descrizione,
                    };
                    vm.Add(centro);
                }
            }
            return vm;
        }
        public ObservableCollection<CentroDiCosto> GetCentriDiCosto()
        {
            return listacentricosto;
        }
        public ObservableCollection<VociPagaSelezioni> GetStruttureVoci(int idcontratto)
        {
            var vm = new ObservableCollection<VociPagaSelezioni>();
            using (var VDB = new LibreriaDBContext())
            {
                vm.Add(new VociPagaSelezioni());
                // Only rows for this contract whose Tipo is null are taken. Rows with any Tipo
                // value are left out.
                foreach (var voce in VDB.vocipagaselezioni.Where(x => x.IdContratto == idcontratto && x.Tipo == null))
                {
                    var VED = new VociPagaSelezioni
                    {
                        Id = voce.Id,
                        Descrizione = voce.Descrizione
                    };
                    vm.Add(VED);
                }
            }
            return vm;
        }
        public ObservableCollection<Fondo> GetFondi()
        {
            // Like the other parameterless getters, this returns the stored field as is.
            return listafondi;
        }
        public ObservableCollection<Sindacato> GetSindacati()
        {
            return listasindacati;
        }
    }
}
