/*
 * Loads user profiles for the current license together with the modules and menu tabs each can
 * use, and writes them back. CaricaDati builds a template list of active modules with their
 * allowed tabs, then gives every profile its own copy of that template, marked with the profile's
 * stored module and tab links. GetProfili must run before GetModuliProfili returns anything,
 * because only CaricaDati fills the shared lists. Aggiorna and Cancella each open their own
 * context, clear a profile's link rows and commit everything with a single Salvadati call.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;

namespace Profili.DataAccess
{
    public class ProfiliProvider
    {
        /// <summary>
        /// License number used to filter every query and to stamp new profiles; the constructor
        /// replaces it with 9999 in debug mode.
        /// </summary>
        int LicenzaUso = Convert.ToInt32(Libreria.InfoGlobali.LicenzaUso);

        /// <summary>
        /// Held for the provider's lifetime and cleared and refilled on each load, so callers keep
        /// the same collection instance.
        /// </summary>
        ObservableCollection<Model.Profili> LProfili = new ObservableCollection<Model.Profili>();
        List<Model.ModuliProfili> LModuliProfili = new List<Model.ModuliProfili>();

        public ProfiliProvider()
        {
            if (Libreria.InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
        }

        /// <summary>
        /// Rebuilds LModuliProfili and LProfili from the database inside a single context that is
        /// disposed at the end.
        /// </summary>
        void CaricaDati()
        {

            using (Libreria.DataContext.LibreriaSystemContext DNROC = new Libreria.DataContext.LibreriaSystemContext())
            {
                // Outside debug mode, rows with Id 0 or 1 are skipped by the Id > profilomax
                // filters; in debug mode only Id 0 is skipped, so Id 1 appears.
                int profilomax = 1;
                if (Libreria.InfoGlobali.ModalitaDebug)
                    profilomax = 0;

                // Secondary modules enabled for this license, used below to decide whether a tab
                // tied to a secondary module is shown.
                List<Libreria.Model.moduli> ModuloSecondario = DNROC.moduliattivi.Include("moduli").Where(z => z.moduli.ModuloSecondario != null && z.moduli.ModuloSecondario == true).Where(f => f.LicenzaUso == LicenzaUso).Select(s => s.moduli).ToList();
                // Controllo quali moduli principali sono attivi
                List<Libreria.Model.moduli> CheckModuliAttivi = DNROC.moduliattivi.Include("moduli").Where(z => z.Id > profilomax && z.moduli.ModuloSecondario == null).Where(f => f.LicenzaUso == LicenzaUso).Select(s => s.moduli).ToList();
                // Cleared first because CaricaDati runs on every GetProfili call and would
                // otherwise append duplicates.
                LModuliProfili.Clear();
                foreach (Libreria.Model.moduli itemmod in CheckModuliAttivi)
                {
                    Model.ModuliProfili ModProfilo = new Model.ModuliProfili();
                    Model.Moduli Moduli = new Model.Moduli();
                    Moduli.Id = itemmod.Id;
                    Moduli.Descrizione = itemmod.Descrizione;
                    ModProfilo.Moduli = Moduli;
                    ModProfilo.ListaTabmenu = new List<Model.TabMenu>();
                    // Aggiungo anche il modulo "Tutto" sempre presente
                    List<Libreria.Model.tabmenu> tabs = DNROC.tabmenu.Where(z => z.moduli.Id == itemmod.Id || z.moduli.Id == 100).ToList();
                    foreach (Libreria.Model.tabmenu itemtab in tabs)
                    {
                        bool Aggiungi = true;
                        // A tab with no secondary module is always kept. One that has one is kept
                        // only if that id is an active secondary module or, failing that, an
                        // active principal module.
                        if (itemtab.IdModuloSecondario != null)
                        {
                            var ms = ModuloSecondario.FirstOrDefault(x => x.Id == itemtab.IdModuloSecondario);
                            if (ms == null)
                                Aggiungi = false;

                            // controllo se nei moduli secondari non attivi nella licenza
                            if (!Aggiungi)
                            {
                                Aggiungi = true;
                                ms = CheckModuliAttivi.FirstOrDefault(x => x.Id == itemtab.IdModuloSecondario);
                                if (ms == null)
                                    Aggiungi = false;
                            }
                        }
                        if (Aggiungi == true)
                        {
                            Model.TabMenu Model1 = new Model.TabMenu();
                            Model1.Id = itemtab.Id;
                            Model1.IdParent = itemtab.IdParent;
                            // Ampersands are removed from the label, so "&File" becomes "File".
                            Model1.Descrizione = itemtab.Descrizione.Replace("&", "");
                            Model1.Ordine = itemtab.Ordine;
                            ModProfilo.ListaTabmenu.Add(Model1);
                        }
                    }
                    LModuliProfili.Add(ModProfilo);
                }

                // Profiles of this license past the profilomax cutoff, with each profile's moduli
                // navigation loaded because IdModuloPredefinito is read from it below.
                List<Libreria.Model.profili> profilo = DNROC.profili.Include("moduli").Include("moduli.tabmenu").Where(z => z.LicenzaUso == LicenzaUso && z.Id > profilomax).ToList();
                LProfili.Clear();
                foreach (Libreria.Model.profili item in profilo)
                {
                    Model.Profili Profilo = new Model.Profili();
                    Profilo.ListaModuli = new List<Model.ModuliProfili>();
                    Profilo.Id = item.Id;
                    Profilo.Descrizione = item.Descrizione;
                    // Read from the moduli navigation, whereas Aggiorna writes the same value to
                    // the ModuloPredefinito column.
                    Profilo.IdModuloPredefinito = item.moduli.Id;
                    Profilo.AbilitazioneUpdate = item.AbilitazioneUpdate;
                    Profilo.swMagModificaDocContabilizzato = item.swMagModificaDocContabilizzato;
                    Profilo.swMagVenditaSottocosto = item.swMagVenditaSottocosto;
                    Profilo.ListaModuli = new List<Model.ModuliProfili>();
                    // Each profile gets bridator own deep copy of every module and tab via Clone, so
                    // setting Selezionato on one profile never leaks into another or into
                    // LModuliProfili.
                    foreach (Model.ModuliProfili ItemMod in LModuliProfili)
                    {
                        Model.ModuliProfili Mod = new Model.ModuliProfili();
                        Mod.ListaTabmenu = new List<Model.TabMenu>();
                        Mod.Moduli = (Model.Moduli)ItemMod.Moduli.Clone();
                        foreach (Model.TabMenu itemTab in ItemMod.ListaTabmenu)
                        {
                            Model.TabMenu Tab = new Model.TabMenu();
                            Tab = (Model.TabMenu)itemTab.Clone();
                            Mod.ListaTabmenu.Add(Tab);
                        }
                        Profilo.ListaModuli.Add(Mod);
                    }
                    // Menu links for this profile are fetched once and matched in memory for every
                    // tab below.
                    List<Libreria.Model.menuprofili> profilimenu = DNROC.menuprofili.Include("tabmenu").Where(z => z.profili.Id == Profilo.Id).ToList();
                    foreach (Model.ModuliProfili itemModuliProfili in Profilo.ListaModuli)
                    {
                        // Queries the database once per module for each profile. A module is
                        // marked selected when a link row exists; otherwise it keeps the flag it
                        // got from the template.
                        Libreria.Model.moduliprofili moduloprofili = DNROC.moduliprofili.FirstOrDefault(z => z.profili.Id == Profilo.Id && z.moduli.Id == itemModuliProfili.Moduli.Id);
                        if (moduloprofili != null)
                        {
                            itemModuliProfili.Moduli.Selezionato = true;
                        }

                        foreach (Model.TabMenu itemTabmenu in itemModuliProfili.ListaTabmenu)
                        {
                            // Each tab is reset to unselected and set again only if the profile's
                            // menu links contain it. This does not depend on whether its module is
                            // selected.
                            itemTabmenu.Selezionato = false;
                            Libreria.Model.menuprofili menu = profilimenu.FirstOrDefault(z => z.tabmenu.Id == itemTabmenu.Id);
                            if (menu != null)
                            {
                                itemTabmenu.Selezionato = true;
                            }
                        }
                    }
                    Profilo.Utenti = false;
                    // Utenti is true when at least one user of this license is assigned this
                    // profile.
                    int cont = DNROC.utenti.Where(z => z.LicenzaUso == LicenzaUso && z.profili.Id == item.Id).Count();
                    if (cont > 0)
                        Profilo.Utenti = true;
                    LProfili.Add(Profilo);
                }

            }

        }

        /// <summary>
        /// Reloads from the database on every call and returns the same ObservableCollection,
        /// refilled through Clear and Add.
        /// </summary>
        public ObservableCollection<Model.Profili> GetProfili()
        {
            CaricaDati();
            return LProfili;
        }

        /// <summary>
        /// Returns the template built by the last GetProfili call; before any load it is empty.
        /// </summary>
        public List<Model.ModuliProfili> GetModuliProfili()
        {

            return LModuliProfili;
        }

        /// <summary>
        /// Inserts or updates a profile and replaces all of its module and menu links with the ones
        /// currently selected.
        /// </summary>
        public bool Aggiorna(Model.Profili Profilo)
        {
            using (Libreria.DataContext.LibreriaSystemContext DNROC = new Libreria.DataContext.LibreriaSystemContext())
            {
                Libreria.Model.profili profilo;

                profilo = DNROC.profili.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Id == Profilo.Id);

                // When nothing matches this license and Id, for example a new profile whose Id is
                // 0, a new row is created under this license.
                if (profilo == null)
                {
                    profilo = new Libreria.Model.profili();
                    profilo.LicenzaUso = LicenzaUso;
                    DNROC.profili.Add(profilo);
                }
                profilo.Descrizione = Profilo.Descrizione;
                profilo.ModuloPredefinito = Profilo.IdModuloPredefinito;
                profilo.AbilitazioneUpdate = Profilo.AbilitazioneUpdate;
                profilo.swMagModificaDocContabilizzato = Profilo.swMagModificaDocContabilizzato;
                profilo.swMagVenditaSottocosto = Profilo.swMagVenditaSottocosto;
                // Existing links are removed before the selected ones are added, so clearing a
                // selection also deletes its stored link.
                CancellaModuliProfili(DNROC, profilo);
                CancellaMenuProfili(DNROC, profilo);
                List<Model.ModuliProfili> ListaModuli = Profilo.ListaModuli;
                foreach (Model.ModuliProfili itemMl in ListaModuli)
                {
                    Model.Moduli Mod = itemMl.Moduli;
                    if (Mod.Selezionato)
                    {
                        Libreria.Model.moduliprofili moduliprofili = new Libreria.Model.moduliprofili();

                        moduliprofili.profili = profilo;
                        moduliprofili.moduli = DNROC.moduli.FirstOrDefault(z => z.Id == Mod.Id);

                        DNROC.moduliprofili.Add(moduliprofili);
                        List<Model.TabMenu> ListaTabmenu = itemMl.ListaTabmenu;

                        // Tabs are saved only under a selected module, so a selected tab inside an
                        // unselected module is dropped.
                        foreach (Model.TabMenu itemTabmenu in ListaTabmenu)
                        {
                            if (itemTabmenu.Selezionato != false)
                            {
                                Libreria.Model.menuprofili menuprofili = new Libreria.Model.menuprofili();
                                menuprofili.profili = profilo;
                                menuprofili.Status = true;
                                menuprofili.tabmenu = DNROC.tabmenu.FirstOrDefault(z => z.Id == itemTabmenu.Id);

                                DNROC.menuprofili.Add(menuprofili);
                            }
                        }
                    }
                }

                // Removals, inserts and the profile change are all committed in this one save.
                bool x = Libreria.GestioneDB.Salvadati(DNROC);

                // On success the database-assigned id is copied back, so a newly inserted profile
                // can be found again by later calls.
                if (x)
                    Profilo.Id = profilo.Id;

                return x;
            }
        }

        /// <summary>
        /// Deletes the profile's module and menu links and then the profile. If no profile matches,
        /// nothing is removed, but the save still runs and its result is returned.
        /// </summary>
        public bool Cancella(Model.Profili Profilo)
        {
            using (Libreria.DataContext.LibreriaSystemContext DNROC = new Libreria.DataContext.LibreriaSystemContext())
            {
                Libreria.Model.profili profilo;

                profilo = DNROC.profili.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Id == Profilo.Id);

                if (profilo != null)
                {
                    CancellaModuliProfili(DNROC, profilo);
                    CancellaMenuProfili(DNROC, profilo);
                    DNROC.Remove(profilo);
                }

                return Libreria.GestioneDB.Salvadati(DNROC);
            }

        }

        /// <summary>
        /// Only marks the rows for removal in the caller's context; they are deleted when the
        /// caller saves, together with its other changes.
        /// </summary>
        private void CancellaModuliProfili(Libreria.DataContext.LibreriaSystemContext DNROC, Libreria.Model.profili p)
        {
            List<Libreria.Model.moduliprofili> ListaModuliProfili = DNROC.moduliprofili.Where(z => z.profili.Id == p.Id).ToList();

            foreach (Libreria.Model.moduliprofili itemmod in ListaModuliProfili)
                DNROC.Remove(itemmod);

        }

        /// <summary>
        /// Works the same way as CancellaModuliProfili, for the menu links of the profile.
        /// </summary>
        private void CancellaMenuProfili(Libreria.DataContext.LibreriaSystemContext DNROC, Libreria.Model.profili p)
        {
            List<Libreria.Model.menuprofili> ListaMenuProfili = DNROC.menuprofili.Where(z => z.profili.Id == p.Id).ToList();
            foreach (Libreria.Model.menuprofili item in ListaMenuProfili)
                DNROC.Remove(item);
        }
    }


}
