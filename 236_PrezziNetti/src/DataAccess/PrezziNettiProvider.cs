/*
 * Reads and writes net price lists stored in prezzinetti through LibreriaDBContext, together with
 * their periods, the articles in each period and the quantity tiers of each article. Every public
 * or internal method opens its own context inside a using block, so nothing is cached or shared
 * between calls. Entity rows are turned into model objects, and back, by
 * GestioneDB.CopiaProprieta, and most writes report success through GestioneDB.Salvadati. Deleting
 * a list runs from the top down: tiers go first, then articles, then periods, then the list
 * itself. Some of these steps are saved in separate contexts, so they commit one after another
 * rather than as one unit.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using PrezziNetti.Model;

namespace PrezziNetti.DataAccess
{
    /// <summary>
    /// Holds no fields, so one instance can serve any number of calls, and each call stands alone.
    /// </summary>
    public class PrezziNettiProvider
    {
        public PrezziNettiProvider()
        {
        }

        /// <summary>
        /// LEGGO I LISTINI
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Listininetti> GetLististini()
        {
            // This is an empty collection. If the current company has no lists, the method returns
            // it as it is.
            ObservableCollection<Listininetti> lr = new ObservableCollection<Listininetti>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only lists whose IdAzienda equals InfoGlobali.IdAziendaCorrente are read. The
                // supplier name comes from the clifor and anagrafica navigation, so it rides along
                // in the same query.
                var tempList = (from Tlistini in DNROC.prezzinetti
                                where Tlistini.IdAzienda == InfoGlobali.IdAziendaCorrente
                                select new
                                {
                                    Tlistini.Id,
                                    Tlistini.CodiceListino,
                                    Tlistini.IdFornitore,
                                    Tlistini.Descrizione,
                                    Tlistini.swPrezziIvati,
                                    Tlistini.clifor.anagrafica.RagionprineVane
                                }).ToList();

                // The anonymous rows are fully loaded by ToList above. Each one is passed with a
                // fresh Listininetti to GestioneDB.CopiaProprieta before it is added.
                foreach (var item in tempList)
                {
                    Listininetti x = new Listininetti();
                    GestioneDB.CopiaProprieta(item, x);

                    lr.Add(x);
                }
            }
            return lr;
        }

        /// <summary>
        /// LEGGO GLI ARTICOLI
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<Articoli> LeggiArticoli()
        {
            ObservableCollection<Articoli> oc = new ObservableCollection<Articoli>();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Reads the articles of the current company, matched on IdAziende. It projects
                // only the listed columns rather than whole entities.
                var temp = (from Tarticoli in DNROC.articoli
                            where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente
                            select new
                            {
                                Tarticoli.Id,
                                Tarticoli.Codice,
                                Tarticoli.IdProduttore,
                                Tarticoli.Descrizione,
                                Produttore = Tarticoli.IdProduttore != null ? DNROC.produttori.First(x => x.Id == Tarticoli.IdProduttore).Codice : null,
                                Tarticoli.tcIdColore,
                                Tarticoli.PrezzoAcquisto,
                                Tarticoli.PrezzoVendita,
                                Tarticoli.IdGruppoMerce,
                                Tarticoli.IdCategoriaScontoVendita,
                                Tarticoli.IdCategoriaScontoAcquisti,
                                Tarticoli.IdFornitoreAbituale,
                                Tarticoli.CodiceIva,
                                Tarticoli.swPrezziIvati,
                                Tarticoli.AreaGeografica,
                                Tarticoli.AnnoProduzione,
                                Tarticoli.DataFineUtilizzo,
                                Tarticoli.TipoArticolo,
                                Tarticoli.htlTipoServizio,
                                Tarticoli.CoefficienteCarico,
                                Tarticoli.Immagine
                            }).ToList();
                // Each projected row is passed to GestioneDB.CopiaProprieta with a new Articoli
                // and added to the result.
                foreach (var item in temp)
                {
                    Articoli x = new Articoli();
                    GestioneDB.CopiaProprieta(item, x);
                    oc.Add(x);
                }
            }
            return oc;
        }

        /// <summary>
        /// RITORNO IL LOGO DELL'AZIENDA
        /// </summary>
        /// <returns></returns>
        internal string GetLogoAzienda(int id)
        {
            // This starting value is replaced by the query below. That query either yields the
            // company's LogoVendite or throws.
            string logo = string.Empty;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no company has this id, so callers
                // must pass an existing one.
                logo = DNROC.aziende.First(x => x.Id == id).LogoVendite;
            }
            return logo;
        }

        /// <summary>
        /// AGGIORNO
        /// </summary>
        /// <param name="itemdarec"></param>
        /// <returns></returns>
        public bool Aggiorna(Prezzinetti itemdarec)
        {
            // An Id of 0 means a new list. Any other Id means the row with that key is loaded and
            // updated in place through change tracking.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prezzinetti pn = null;
                if (itemdarec.Id == 0) pn = new prezzinetti();
                else
                    pn = DNROC.prezzinetti.FirstOrDefault(z => z.Id == itemdarec.Id);
                
                // The model's values are handed to the entity by GestioneDB.CopiaProprieta. Only a
                // new entity also needs Add, since a loaded one is already tracked.
                GestioneDB.CopiaProprieta(itemdarec, pn);
                if (itemdarec.Id == 0) DNROC.prezzinetti.Add(pn);

                // The save result is the method's return value. The key is written back to the
                // caller's object only when the save reports success.
                bool ris = GestioneDB.Salvadati(DNROC);
                if (ris)
                {
                    // If the entity still has key 0 after a successful save, it is removed and
                    // added again, with a direct SaveChanges after each step. These two calls
                    // bypass GestioneDB.Salvadati, so an error there is thrown, not returned as
                    // false.
                    if (pn.Id == 0)
                    { // SOLUZIONE TAMPONE
                        DNROC.prezzinetti.Remove(pn);
                        DNROC.SaveChanges();
                        DNROC.prezzinetti.Add(pn);
                        DNROC.SaveChanges();
                    }
                    // Passes the database key back, so the caller's object now refers to the saved
                    // row. Later updates then take the update branch instead of inserting again.
                    itemdarec.Id = pn.Id;
                }
                return ris;
            }
        }
        /// <summary>
        /// CANCELLO
        /// </summary>
        /// <param name="itemdacanc"></param>
        public bool Cancella(Prezzinetti itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // An unknown Id skips all removals. The save below still runs, and its result is
                // returned.
                prezzinetti cancitem = DNROC.prezzinetti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // leggo i periodi per poi cancellarli
                    foreach (prezzinettiperiodi pp in DNROC.prezzinettiperiodi.Where(x => x.IdPrezziNetti == cancitem.Id))
                    {
                        // Each period's articles and tiers are removed and saved through their own
                        // contexts before this context saves. That work stays done even if the
                        // final save of the list and bridator periods fails.
                        CancellaArticoli(pp.Id);
                        DNROC.prezzinettiperiodi.Remove(pp);
                    }
                    // The list is removed last, after bridator periods and their contents, so no child
                    // row is left pointing at it.
                    DNROC.prezzinetti.Remove(cancitem);
                }
                // Commits the removal of the periods and the list in this context. Articles and
                // tiers were already committed by CancellaArticoli.
                bool ris = GestioneDB.Salvadati(DNROC);
                return ris;
            }
        }
        /// <summary>
        /// CANCELLO GLI ARTICOLI DEL PERIODO
        /// </summary>
        /// <param name="idperiodo"></param>
        private void CancellaArticoli(int idperiodo)
        {
            // Opens a context separate from the caller's. The removals below are saved here on
            // their own, and the Salvadati result is ignored.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // For each article of the period, its tiers are deleted first through
                // CancellaScaglioni, then the article itself is marked for removal.
                foreach (prezzinettiarticoli pn in DNROC.prezzinettiarticoli.Where(x => x.IdPrezziNettiPeriodo == idperiodo))
                {
                    CancellaScaglioni(pn.Id);
                    DNROC.prezzinettiarticoli.Remove(pn);
                }
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// CANCELLO GLI SCAGLIONI COLLEGATI AL ARTICOLO
        /// </summary>
        /// <param name="idarticolo"></param>
        private void CancellaScaglioni(int idarticolo)
        {
            // Also uses its own context. The tiers of one article are committed before the caller
            // removes or saves that article.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (prezzinettiscaglioni ps in DNROC.prezzinettiscaglioni.Where(x => x.IdPrezziNettiArticoli == idarticolo))
                {
                    DNROC.prezzinettiscaglioni.Remove(ps);
                }
                GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// LEGGO UN LISTINO
        /// </summary>
        /// <param name="idlistino"></param>
        /// <returns></returns>
        internal Prezzinetti LeggiListino(int idlistino)
        {
            // This object is returned as it is when no list has the given id, so the caller gets
            // an unfilled Prezzinetti rather than null.
            Prezzinetti pn = new Prezzinetti();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // One query loads the whole tree: the list, the supplier name, the periods, each
                // period's articles and each article's tiers. The inner ToList calls make each
                // level a list in the anonymous result.
                var myClass = (from Tpn in DNROC.prezzinetti
                               where Tpn.Id == idlistino
                               select new
                               {
                                   pn = Tpn,
                                   ragionprinevane = Tpn.clifor.anagrafica.RagionprineVane,
                                   periodi = (from Tperiodi in DNROC.prezzinettiperiodi
                                              where Tperiodi.IdPrezziNetti == Tpn.Id
                                              select new
                                              {
                                                  periodo = Tperiodi,
                                                  articoli = (from Tarticoli in DNROC.prezzinettiarticoli
                                                              where Tarticoli.IdPrezziNettiPeriodo == Tperiodi.Id
                                                              select new
                                                              {
                                                                  articolo = Tarticoli,
                                                                  scaglioni = (from Tscaglione in DNROC.prezzinettiscaglioni
                                                                               where Tscaglione.IdPrezziNettiArticoli == Tarticoli.Id
                                                                               select Tscaglione).ToList()
                                                              }).ToList()
                                              }).ToList()
                               }).ToList();

                // Every matching row writes into the same pn. The periods collection is recreated
                // on each row, so the last row decides the final content.
                foreach (var item in myClass)
                {
                    GestioneDB.CopiaProprieta(item.pn, pn);
                    // The supplier name is copied only when the list has a supplier. Otherwise
                    // RagionprineVane keeps whatever CopiaProprieta left in it.
                    if (pn.IdFornitore != null) pn.RagionprineVane = item.ragionprinevane;

                    // The tree is rebuilt one level at a time. Each level copies the entity into a
                    // new model object and then fills that object's child collection before adding
                    // it to its parent.
                    pn.ListaPeriodi = new ObservableCollection<Prezzinettiperiodi>();
                    foreach (var itemp in item.periodi)
                    {
                        Prezzinettiperiodi l_periodi = new Prezzinettiperiodi();
                        GestioneDB.CopiaProprieta(itemp.periodo, l_periodi);

                        l_periodi.ListaArticoli = new ObservableCollection<Prezzinettiarticoli>();
                        foreach (var itema in itemp.articoli)
                        {
                            Prezzinettiarticoli l_Articoli = new Prezzinettiarticoli();
                            GestioneDB.CopiaProprieta(itema.articolo, l_Articoli);

                            l_Articoli.ListaScaglioni = new ObservableCollection<Prezzinettiscaglioni>();
                            foreach (var itemsc in itema.scaglioni)
                            {
                                Prezzinettiscaglioni l_Scaglioni = new Prezzinettiscaglioni();
                                GestioneDB.CopiaProprieta(itemsc, l_Scaglioni);
                                l_Articoli.ListaScaglioni.Add(l_Scaglioni);
                            }
                            l_periodi.ListaArticoli.Add(l_Articoli);
                        }
                        pn.ListaPeriodi.Add(l_periodi);
                    }
                }
            }
            return pn;
        }

        /// <summary>
        /// AGGIORNO IL CODICE FORNITORE E I GIORNI DI CONSEGNA SULL'ARTICOLO IN QUESTIONE
        /// </summary>
        /// <param name="idarticolo"></param>
        /// <param name="idfornitore"></param>
        /// <param name="ggr"></param>
        /// <param name="codicefornitore"></param>
        internal void AggiornaFornitore(int idarticolo, int idfornitore, int? ggr, string codicefornitore)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // provo a vedere se c'è l'articolo collezionato per il fornitore
                articoliclifor acf = DNROC.articoliclifor.FirstOrDefault(z => z.IdArticolo == idarticolo && z.IdCliente == idfornitore);
                if (acf == null)
                {    // non contemplato, aggiungo il nuovo record
                    // If no row exists yet, a new one is created and linked to the article and
                    // supplier. It is then filled by the same code that updates an existing row.
                    acf = new articoliclifor();
                    acf.IdArticolo = idarticolo;
                    acf.IdCliente = idfornitore;
                    DNROC.articoliclifor.Add(acf);
                }
                // A null code or a null delivery-day count leaves the stored value as it is. A new
                // row is then saved without that field set by this method.
                if (codicefornitore != null) acf.CodiceArticolo = codicefornitore;

                if(ggr != null)
                {
                    // The nullable int is cast to byte to fit GiorniConsegna, so the day count has
                    // to fit in a byte.
                    acf.GiorniConsegna = (byte)ggr;
                }
                // Saves directly with SaveChanges. Errors surface as exceptions, since the method
                // returns no result.
                DNROC.SaveChanges();
            }
        }

        internal void AggiornaArticolo(int idarticolo, int idfornitore)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // First throws if the article does not exist. The caller must pass a valid article
                // id.
                articoli a = DNROC.articoli.First(z => z.Id == idarticolo);
                bool swscrivi = true;
                // Asks the user only when the article already has a different usual supplier. With
                // no supplier, or with the same one, the write goes ahead without a prompt.
                if (a.IdFornitoreAbituale != null && a.IdFornitoreAbituale != idfornitore)
                {
                    clifor fornitoremult = DNROC.clifor.First(x => x.Id == a.IdFornitoreAbituale);
                    anagrafica anagraforn = DNROC.anagrafica.First(x => x.Id == fornitoremult.IdAnagrafica);

                    // The prompt shows the current supplier's name and the article description,
                    // with No as the default. Answering No, or anything other than Yes through
                    // that default, keeps the existing supplier.
                    if (System.Windows.MessageBox.Show("Articolo con fornitore abituale già presente. " + anagraforn.RagionprineVane + Environment.NewLine + a.Descrizione +
                        Environment.NewLine +
                        " Lo cambio? ", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No) swscrivi = false;
                }
                if (swscrivi)
                {
                    a.IdFornitoreAbituale = idfornitore;
                    // The result of Salvadati is not passed on, so the caller cannot tell whether
                    // the change was stored.
                    GestioneDB.Salvadati(DNROC);
                }
            }
        }

        /// <summary>
        /// AGGIORNO PERIODO
        /// </summary>
        /// <param name="itemdarec"></param>
        /// <returns></returns>
        internal bool AggiornaPeriodo(Prezzinettiperiodi itemdarec)
        {
            // Follows the same insert-or-update pattern as Aggiorna, applied to a period. Id 0
            // inserts, any other Id updates the loaded row, and the key is written back only on
            // success.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prezzinettiperiodi pn = null;
                if (itemdarec.Id == 0) pn = new prezzinettiperiodi();
                else
                    pn = DNROC.prezzinettiperiodi.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, pn);
                if (itemdarec.Id == 0) DNROC.prezzinettiperiodi.Add(pn);

                bool ris = GestioneDB.Salvadati(DNROC);
                if (ris)
                {
                    // The same remove, re-add and direct SaveChanges sequence as in Aggiorna runs
                    // when the key is still 0 after a successful save.
                    if (pn.Id == 0)
                    { // SOLUZIONE TAMPONE
                        DNROC.prezzinettiperiodi.Remove(pn);
                        DNROC.SaveChanges();
                        DNROC.prezzinettiperiodi.Add(pn);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = pn.Id;
                }
                return ris;
            }
        }

        /// <summary>
        /// CANCELLO IL PERIODO E I RISPETTIVI ARTICOLI E SCAGLIONI
        /// </summary>
        /// <param name="itemdacanc"></param>
        /// <returns></returns>
        internal bool CancellaPeriodo(Prezzinettiperiodi itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // An unknown period id removes nothing. The save still runs and its result is
                // returned.
                prezzinettiperiodi cancitem = DNROC.prezzinettiperiodi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // The tiers of each article are committed by CancellaScaglioni in its own
                    // context. The articles and the period are removed only when this context
                    // saves below.
                    foreach (prezzinettiarticoli pn in DNROC.prezzinettiarticoli.Where(x => x.IdPrezziNettiPeriodo == itemdacanc.Id))
                    {
                        CancellaScaglioni(pn.Id);
                        DNROC.prezzinettiarticoli.Remove(pn);
                    }
                    DNROC.prezzinettiperiodi.Remove(cancitem);
                }
                bool ris = GestioneDB.Salvadati(DNROC);
                return ris;
            }
        }

        /// <summary>
        /// AGGIORNO ARTOCOLO
        /// </summary>
        /// <param name="itemdarec"></param>
        /// <returns></returns>
        internal bool AggiornaArticolo(Prezzinettiarticoli itemdarec)
        {
            // Follows the same insert-or-update pattern as the other Aggiorna methods, but adjusts
            // two values before copying and adds lookups after the save.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prezzinettiarticoli pn = null;
                if (itemdarec.Id == 0) pn = new prezzinettiarticoli();
                else
                    pn = DNROC.prezzinettiarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);

                // A unit-of-measure id of 0 is changed to null on the caller's object before
                // copying. Zero is then stored as no unit, not as a key.
                if (itemdarec.IdUnitaMisura == 0) itemdarec.IdUnitaMisura = null;

                GestioneDB.CopiaProprieta(itemdarec, pn);
                /// RISCRIVO L'ID PERCHE' L'HO CAMBIATO DA LISTA A SINGOLO
                pn.IdArticolo = itemdarec.Articolo.Id;
                if (itemdarec.Id == 0) DNROC.prezzinettiarticoli.Add(pn);

                bool ris = GestioneDB.Salvadati(DNROC);
                if (ris)
                {
                    if (pn.Id == 0)
                    { // SOLUZIONE TAMPONE
                        DNROC.prezzinettiarticoli.Remove(pn);
                        DNROC.SaveChanges();
                        DNROC.prezzinettiarticoli.Add(pn);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = pn.Id;
                }

                // These code lookups run whether or not the save succeeded. Sizes and colours are
                // both read from tagliecoloritb, and a missing row makes the .Codice access throw.
                if (itemdarec.IdRaggruppamentoTaglie != null) itemdarec.CodiceTaglia = DNROC.tagliecoloritb.FirstOrDefault(x => x.Id == itemdarec.IdRaggruppamentoTaglie).Codice;
                if (itemdarec.IdColore != null) itemdarec.CodiceColore = DNROC.tagliecoloritb.FirstOrDefault(x => x.Id == itemdarec.IdColore).Codice;
                return ris;
            }
        }

        /// <summary>
        /// CANCELLO L'ARTICOLO
        /// </summary>
        /// <param name="itemdacanc"></param>
        /// <returns></returns>
        internal bool CancellaArticolo(Prezzinettiarticoli itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Unlike the article deletion inside CancellaPeriodo, this method removes the
                // tiers and the article in one context. The single save below commits both
                // together or neither.
                prezzinettiarticoli cancitem = DNROC.prezzinettiarticoli.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    foreach (prezzinettiscaglioni pn in DNROC.prezzinettiscaglioni.Where(x => x.IdPrezziNettiArticoli == cancitem.Id))
                    {
                        DNROC.prezzinettiscaglioni.Remove(pn);
                    }
                    DNROC.prezzinettiarticoli.Remove(cancitem);
                }
                bool ris = GestioneDB.Salvadati(DNROC);
                return ris;
            }
        }

        /// <summary>
        /// AGGIORNO SCAGLIONE
        /// </summary>
        /// <param name="itemdarec"></param>
        /// <returns></returns>
        internal bool AggiornaScaglione(Prezzinettiscaglioni itemdarec)
        {
            // Follows the same insert-or-update pattern for a single tier. Id 0 inserts, any other
            // Id updates, and the new key goes back to the caller only after a successful save.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prezzinettiscaglioni pn = null;
                if (itemdarec.Id == 0) pn = new prezzinettiscaglioni();
                else
                    pn = DNROC.prezzinettiscaglioni.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, pn);
                if (itemdarec.Id == 0) DNROC.prezzinettiscaglioni.Add(pn);

                bool ris = GestioneDB.Salvadati(DNROC);
                if (ris)
                {
                    // As in the other update methods, a key still at 0 after a successful save
                    // leads to a remove and re-add, each step followed by a direct SaveChanges.
                    if (pn.Id == 0)
                    { // SOLUZIONE TAMPONE
                        DNROC.prezzinettiscaglioni.Remove(pn);
                        DNROC.SaveChanges();
                        DNROC.prezzinettiscaglioni.Add(pn);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = pn.Id;
                }
                return ris;
            }
        }

        /// <summary>
        /// CANCELLO SCAGLIONE
        /// </summary>
        /// <param name="itemdacanc"></param>
        /// <returns></returns>
        internal bool CancellaScaglione(Prezzinettiscaglioni itemdacanc)
        {
            // Removes a single tier and nothing under it. Tiers are the lowest level of the list
            // tree.
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                prezzinettiscaglioni cancitem = DNROC.prezzinettiscaglioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // An unknown Id removes nothing. The save still runs and bridator result is returned.
                if (cancitem != null) DNROC.prezzinettiscaglioni.Remove(cancitem);

                bool ris = GestioneDB.Salvadati(DNROC);
                return ris;
            }
        }
    }
}
