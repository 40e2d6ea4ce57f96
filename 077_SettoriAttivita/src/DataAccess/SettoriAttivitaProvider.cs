/*
 * Reads and writes activity sectors and their linked data through Entity Framework Core,
 * converting between Libreria.Model entities and the SettoriAttivita.Model view-models by copying
 * fields one by one or with Libreria.GestioneDB.CopiaProprieta. Each method opens its own
 * LibreriaDBContext or LibreriaFilesContext and disposes it before returning, so no tracked entity
 * or state is shared between calls. Reads return ObservableCollection instances, and most writes
 * return the boolean from Libreria.GestioneDB.Salvadati. Sector accounts are stored as one row per
 * kind and structure but shown as one merged object per structure: GetSettoriAttivita merges them,
 * and AggiornaConti splits them back into rows.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita;
using Pianoconti = LibreriaContabilita.Model.Pianoconti;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using SettoriAttivita.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace SettoriAttivita.DataAccess
{
    /// <summary>
    /// Has no fields, so an instance can be reused for any number of calls.
    /// </summary>
    public class SettoriAttivitaProvider
    {
        public SettoriAttivitaProvider()
        {
            CaricaDati();
        }

        private void CaricaDati()
        {
        }

        /// <summary>
        /// Builds one view-model per sector, with bridator accounts grouped by structure and bridator
        /// taxonomy mappings split into statutory and supplementary lists. It returns an empty
        /// collection when there are no sectors.
        /// </summary>
        public ObservableCollection<SettoriAttivita.Model.Settoriattivita> GetSettoriAttivita()
        {
            ObservableCollection<SettoriAttivita.Model.Settoriattivita> elenco = new ObservableCollection<SettoriAttivita.Model.Settoriattivita>();
            // Called with the year before the current one, before any context is opened, so it has
            // finished before the sector, account and mapping rows below are queried.
            LibreriaContabilita.Varie.AggiornaRaccordi(DateTime.Now.Year - 1);
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The sub-lists are built inside the projection, and the single ToList runs the
                // query before the loops. The loops then work only on data in memory. Mapping rows
                // whose TipoRaccordo is null or "B" go to cee, rows with "N" go to ni, and rows
                // with any other value go to neither.
                var listasau = DNROC.settoriattivita.Select(Tatt => new
                {
                    attivita = Tatt,
                    conti = DNROC.settoriattivitaconti.Where(Tconti => (int?)Tconti.IdSettore == Tatt.Id).ToList(),
                    cee = DNROC.raccorditassonomia.Where(Tcee => (Tcee.IdSettoreAttivita == (int?)Tatt.Id) && ((Tcee.TipoRaccordo == null) || (Tcee.TipoRaccordo == "B"))).ToList(),
                    ni = DNROC.raccorditassonomia.Where(Tcee => (Tcee.IdSettoreAttivita == (int?)Tatt.Id) && (Tcee.TipoRaccordo == "N")).ToList()
                }).ToList();

                foreach (var item in listasau)
                {
                    SettoriAttivita.Model.Settoriattivita tipitem = new SettoriAttivita.Model.Settoriattivita();
                    tipitem.Id = item.attivita.Id;
                    tipitem.Codice = item.attivita.Codice;
                    tipitem.Descrizione = item.attivita.Descrizione;
                    tipitem.swPredefinito = item.attivita.swPredefinito;
                    tipitem.swSettoreGruppi = item.attivita.swSettoreGruppi;
                    tipitem.swRegimeSpeciale = item.attivita.swRegimeSpeciale;
                    tipitem.ListaConti = new ObservableCollection<Settoriattivitaconti>();
                    foreach (Libreria.Model.settoriattivitaconti itemc in item.conti)
                    {
                        // Rows for the same structure are merged into one object. For example,
                        // rows (structure 5, "C", account 100) and (structure 5, "F", account 200)
                        // give a single entry with IdContoCliente 100 and IdContoFornitore 200.
                        // IdCliente and IdFornitore hold the row ids, which later calls use for
                        // updates and deletes.
                        Settoriattivitaconti tipitemc = tipitem.ListaConti.FirstOrDefault(x => x.IdSettore == tipitem.Id && x.IdStruttura == itemc.IdStruttura);
                        if (tipitemc == null)
                        {
                            tipitemc = new Settoriattivitaconti();
                            tipitemc.IdSettore = tipitem.Id;
                            tipitemc.IdStruttura = itemc.IdStruttura;
                            tipitem.ListaConti.Add(tipitemc);
                        }
                        // A Tipo other than "C", "F" or "S" sets no fields, but the group entry
                        // created above stays in the list. A second row of the same kind for the
                        // same structure overwrites the first.
                        switch (itemc.Tipo)
                        {
                            case "C":
                                tipitemc.IdCliente = itemc.Id;
                                tipitemc.IdContoCliente = itemc.Conto;
                                break;
                            case "F":
                                tipitemc.IdFornitore = itemc.Id;
                                tipitemc.IdContoFornitore = itemc.Conto;
                                break;
                            case "S":
                                tipitemc.IdSocio = itemc.Id;
                                tipitemc.IdContoSocio = itemc.Conto;
                                break;
                        }
                    }
                    tipitem.ListaCEE = new ObservableCollection<SettoriAttivita.Model.Raccorditassonomia>();
                    foreach (Libreria.Model.raccorditassonomia itemcee in item.cee)
                    {
                        SettoriAttivita.Model.Raccorditassonomia tipitemcee = new SettoriAttivita.Model.Raccorditassonomia();
                        // Each mapping is copied into a new view-model object, so edits in the UI
                        // do not touch the disposed context's entities.
                        Libreria.GestioneDB.CopiaProprieta(itemcee, tipitemcee);
                        tipitem.ListaCEE.Add(tipitemcee);
                    }
                    tipitem.ListaNI = new ObservableCollection<SettoriAttivita.Model.Raccorditassonomia>();
                    foreach (Libreria.Model.raccorditassonomia itemni in item.ni)
                    {
                        SettoriAttivita.Model.Raccorditassonomia tipitemni = new SettoriAttivita.Model.Raccorditassonomia();
                        Libreria.GestioneDB.CopiaProprieta(itemni, tipitemni);
                        tipitem.ListaNI.Add(tipitemni);
                    }
                    elenco.Add(tipitem);
                }
            }
            return elenco;
        }

        public ObservableCollection<Pianoconti> GetStrutture()
        {
            ObservableCollection<Pianoconti> elenco = new ObservableCollection<Pianoconti>();
            List<Libreria.Model.pianoconti> lista;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only chart-of-accounts rows with a null TipoLivello are returned as structures.
                lista = DNROC.pianoconti.Where(Tpdc => Tpdc.TipoLivello == null).ToList();
                foreach (Libreria.Model.pianoconti itemria in lista)
                {
                    Pianoconti itemmastro = new Pianoconti();
                    Libreria.GestioneDB.CopiaProprieta(itemria, itemmastro);
                    elenco.Add(itemmastro);
                }
            }
            return elenco;
        }

        /// <summary>
        /// Reads from the files context rather than the main database. Each taxonomy is returned
        /// with bridator fiscal-year rows in ListaAnni.
        /// </summary>
        internal ObservableCollection<Model.Tassonomiabilanci> GetTassonomie()
        {
            ObservableCollection<Model.Tassonomiabilanci> elenco = new ObservableCollection<Model.Tassonomiabilanci>();
            using (Libreria.DataContext.LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                // Each taxonomy's fiscal-year rows are gathered in the projection and read in the
                // same ToList, then copied into ListaAnni below.
                var lista = DNROC.tassonomiabilanci.Select(Tasso => new { Tassonomiabilanci = Tasso, tassoanno = DNROC.tassonomiabilanciesercizi.Where(Tanno => Tanno.IdTassonomia == Tasso.Id).ToList() }).ToList();
                foreach (var item in lista)
                {
                    SettoriAttivita.Model.Tassonomiabilanci itemtasso = new SettoriAttivita.Model.Tassonomiabilanci();
                    Libreria.GestioneDB.CopiaProprieta(item.Tassonomiabilanci, itemtasso);
                    itemtasso.ListaAnni = new ObservableCollection<Model.Tassonomiabilanciesercizi>();
                    foreach (Libreria.Model.tassonomiabilanciesercizi itemtass in item.tassoanno)
                    {
                        SettoriAttivita.Model.Tassonomiabilanciesercizi itemtass2 = new SettoriAttivita.Model.Tassonomiabilanciesercizi();
                        Libreria.GestioneDB.CopiaProprieta(itemtass, itemtass2);
                        itemtasso.ListaAnni.Add(itemtass2);
                    }
                    elenco.Add(itemtasso);
                }
            }
            return elenco;
        }

        internal ObservableCollection<Model.Tassonomiani> GetTassonomieNi()
        {
            ObservableCollection<Model.Tassonomiani> elenco = new ObservableCollection<Model.Tassonomiani>();
            using (Libreria.DataContext.LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                // Only rows with swCollegabile true are returned. The anonymous member keeps the
                // name Tassonomiabilanci but holds a tassonomiani row.
                var lista = DNROC.tassonomiani.Where(Tasso => Tasso.swCollegabile == true).Select(Tasso => new { Tassonomiabilanci = Tasso }).ToList();
                foreach (var item in lista)
                {
                    SettoriAttivita.Model.Tassonomiani itemtasso = new SettoriAttivita.Model.Tassonomiani();
                    Libreria.GestioneDB.CopiaProprieta(item.Tassonomiabilanci, itemtasso);
                    elenco.Add(itemtasso);
                }
            }
            return elenco;
        }

        public bool Aggiorna(SettoriAttivita.Model.Settoriattivita itemdarec, bool nuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.settoriattivita itemric = null;
                // When nuovo is true, a new entity is created. Otherwise the existing row is
                // loaded by the view-model's Id and updated in place.
                if (nuovo) itemric = new Libreria.Model.settoriattivita(); else itemric = DNROC.settoriattivita.FirstOrDefault(z => z.Id == itemdarec.Id);
                itemric.Codice = itemdarec.Codice;
                itemric.Descrizione = itemdarec.Descrizione;
                itemric.swPredefinito = itemdarec.swPredefinito;
                itemric.swSettoreGruppi = itemdarec.swSettoreGruppi;
                itemric.swRegimeSpeciale = itemdarec.swRegimeSpeciale;
                // Only a new entity needs Add. A loaded entity is already tracked, so the field
                // assignments above are saved by Salvadati.
                if (nuovo) DNROC.settoriattivita.Add(itemric);
                bool resok = Libreria.GestioneDB.Salvadati(DNROC);
                // The entity's Id is copied back only after a successful save, which is how a
                // newly added sector passes its key to the caller.
                if (resok) itemdarec.Id = itemric.Id;
                return resok;
            }
        }

        public bool Cancella(SettoriAttivita.Model.Settoriattivita itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.settoriattivita cancitem = DNROC.settoriattivita.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // Mapping rows and account rows that point to the sector are marked for removal
                // before the sector itself. Only their ids are selected, and each row is then
                // loaded by id so that Remove gets a tracked entity.
                var listasaucee = DNROC.raccorditassonomia.Where(Tracc => Tracc.IdSettoreAttivita == cancitem.Id).Select(Tracc => new { Id = Tracc.Id }).ToList();
                foreach (var racc in listasaucee)
                {
                    Libreria.Model.raccorditassonomia raccdel = DNROC.raccorditassonomia.First(x => x.Id == racc.Id);
                    DNROC.Remove(raccdel);
                }
                var listasauconti = DNROC.settoriattivitaconti.Where(Tconti => Tconti.IdSettore == cancitem.Id).Select(Tconti => new { Id = Tconti.Id }).ToList();
                foreach (var conti in listasauconti)
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.First(x => x.Id == conti.Id);
                    DNROC.Remove(contidel);
                }
                if (cancitem != null)
                {
                    DNROC.Remove(cancitem);
                }
                // All removals are committed in this one save, so the sector and its dependent
                // rows are saved together.
                return Libreria.GestioneDB.Salvadati(DNROC);
            }
        }

        internal bool CancellaConto(SettoriAttivita.Model.Settoriattivitaconti itemCorrenteConti)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Each of the three row ids is handled separately, and a null or zero id is
                // skipped. For example, IdCliente 7, IdFornitore null and IdSocio 0 remove only
                // row 7. An id with no matching row is ignored.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemCorrenteConti.IdCliente))
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.FirstOrDefault(z => z.Id == itemCorrenteConti.IdCliente);
                    if (contidel != null) DNROC.Remove(contidel);
                }
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemCorrenteConti.IdFornitore))
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.FirstOrDefault(z => z.Id == itemCorrenteConti.IdFornitore);
                    if (contidel != null) DNROC.Remove(contidel);
                }
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemCorrenteConti.IdSocio))
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.FirstOrDefault(z => z.Id == itemCorrenteConti.IdSocio);
                    if (contidel != null) DNROC.Remove(contidel);
                }
                // One save commits every removal made above.
                return Libreria.GestioneDB.Salvadati(DNROC);
            }
        }

        internal void AggiornaConti(SettoriAttivita.Model.Settoriattivitaconti itemCorrenteConti)
        {
            // Each call saves on its own, so a failure for one kind does not undo the kinds
            // already saved. The returned result is not checked here.
            CancellaConti("C", itemCorrenteConti.IdCliente, itemCorrenteConti.IdContoCliente, itemCorrenteConti.IdSettore, itemCorrenteConti.IdStruttura);
            CancellaConti("F", itemCorrenteConti.IdFornitore, itemCorrenteConti.IdContoFornitore, itemCorrenteConti.IdSettore, itemCorrenteConti.IdStruttura);
            CancellaConti("S", itemCorrenteConti.IdSocio, itemCorrenteConti.IdContoSocio, itemCorrenteConti.IdSettore, itemCorrenteConti.IdStruttura);
        }

        /// <summary>
        /// Reconciles one account kind ("C", "F" or "S") for a sector/structure pair from the row
        /// id and the chosen account id. Row present and no account deletes the row. Row present
        /// and an account set updates the account in place. No row and an account set inserts a new
        /// row. Each call opens and saves bridator own context, so the three calls from AggiornaConti
        /// commit separately and the save result is not returned.
        /// </summary>
        private void CancellaConti(string tipo, int? idconto, int? idcodiceconto, int idsettore, int idstruttura)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Row present and no account chosen: for example, idconto 12 with idcodiceconto 0
                // removes row 12. Because idcodiceconto is zero, the insert branch below does not
                // run.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(idconto) && Libreria.FunzioniNumeriche.IsNullOrZero(idcodiceconto))
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.FirstOrDefault(z => z.Id == idconto);
                    if (contidel != null) DNROC.Remove(contidel);
                }
                // Row present and an account chosen: for example, 12 and 300 set row 12's Conto to
                // 300. If row 12 no longer exists, idconto is set to null, which lets the next
                // branch insert a new row instead. That is why these two checks must stay in this
                // order.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(idconto) && !Libreria.FunzioniNumeriche.IsNullOrZero(idcodiceconto))
                {
                    Libreria.Model.settoriattivitaconti contidel = DNROC.settoriattivitaconti.FirstOrDefault(z => z.Id == idconto);
                    if (contidel == null) idconto = null; else contidel.Conto = idcodiceconto.Value;
                }
                // No row yet and an account chosen: for example, null and 300 add a new row of
                // kind tipo for the sector and structure, with Conto 300.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(idconto) && !Libreria.FunzioniNumeriche.IsNullOrZero(idcodiceconto))
                {
                    Libreria.Model.settoriattivitaconti contitoadd = new Libreria.Model.settoriattivitaconti();
                    // The sector id is narrowed to short to match the entity's IdSettore property.
                    contitoadd.IdSettore = (short)idsettore;
                    contitoadd.IdStruttura = idstruttura;
                    contitoadd.Tipo = tipo;
                    contitoadd.Conto = idcodiceconto.Value;
                    contitoadd.Conto = idcodiceconto.Value;
                    DNROC.settoriattivitaconti.Add(contitoadd);
                }
                // The save result is discarded, so callers of AggiornaConti cannot tell whether
                // the change was stored.
                Libreria.GestioneDB.Salvadati(DNROC);
            }
        }

        public bool AggiornaCee(SettoriAttivita.Model.Raccorditassonomia itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccorditassonomia itemric = null;
                // An Id of 0 marks a new mapping. Any other Id loads the existing row, which is
                // then overwritten field by field from the view-model.
                if (itemdarec.Id == 0) itemric = new Libreria.Model.raccorditassonomia(); else itemric = DNROC.raccorditassonomia.FirstOrDefault(z => z.Id == itemdarec.Id);
                // The view-model's properties are copied onto the new or tracked entity, so the
                // save stores every field the caller set.
                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemric);
                if (itemdarec.Id == 0) DNROC.raccorditassonomia.Add(itemric);
                return Libreria.GestioneDB.Salvadati(DNROC);
            }
        }

        public bool CancellaCee(SettoriAttivita.Model.Raccorditassonomia itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccorditassonomia cancitem = DNROC.raccorditassonomia.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // When no row matches, nothing is removed, but Salvadati is still called and its
                // result returned.
                if (cancitem != null) DNROC.Remove(cancitem);
                return Libreria.GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
