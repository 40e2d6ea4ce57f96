/*
 * Reads and writes pay-item structures and their selections through short-lived LibreriaDBContext
 * instances, copying the vocipagaselezioni and vocipagaselezionivoci entities into and out of the
 * model classes. A structure is a vocipagaselezioni row tied to a contract with no Tipo. Its
 * selections are rows whose IdSelezione points to it, and each selection owns
 * vocipagaselezionivoci items that reference vocipaga. Standard templates are rows with no
 * contract and a Tipo of O, G or M. Where a child row needs a parent's Id as IdSelezione, the
 * parent is saved first.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using Contratti.Model;
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        #region Strutture

        /// <summary>
        /// Returns only rows of the given contract whose Tipo is null, so rows carrying a Tipo are
        /// left out. IdContratto.Value cannot fail here because the filter requires it to equal
        /// idcontratto. The result is copied into a new collection sorted by Descrizione, so the
        /// query's own order does not matter.
        /// </summary>
        internal ObservableCollection<Vocipagaselezioni> CaricaStrutture(Int32 idcontratto)
        {
            ObservableCollection<Vocipagaselezioni> ltv = new ObservableCollection<Vocipagaselezioni>();
            Vocipagaselezioni itemv;
            using (LibreriaDBContext contestoDR = new LibreriaDBContext())
            {
                foreach (Libreria.Model.vocipagaselezioni rs in contestoDR.vocipagaselezioni.Where(x => x.IdContratto == idcontratto && x.Tipo == null))
                {
                    itemv = new Vocipagaselezioni();
                    itemv.Id = rs.Id;
                    itemv.Descrizione = rs.Descrizione;
                    itemv.IdContratto = rs.IdContratto.Value;
                    ltv.Add(itemv);
                }
            }
            ObservableCollection<Vocipagaselezioni> ltvo = new ObservableCollection<Vocipagaselezioni>(ltv.OrderBy(o => o.Descrizione));
            return ltvo;
        }

        /// <summary>
        /// Builds the selections under one structure in two stages. A single projected query pulls
        /// each child row with its items, joined to vocipaga for Codice and Descrizione. The
        /// anonymous results are then copied into model objects. Selections come back ordered by Id
        /// and each ListaVoci by Progressivo.
        /// </summary>
        internal ObservableCollection<Vocipagaselezioni> CaricaSelezioni(Int32 idstruttura)
        {
            ObservableCollection<Vocipagaselezioni> lt = new ObservableCollection<Vocipagaselezioni>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The parent structure must exist (First throws otherwise); bridator contract is
                // borrowed by child selections whose own IdContratto is null.
                vocipagaselezioni recApo1 = DNROC.vocipagaselezioni.First(x => x.Id == idstruttura);
                // Only direct children of the structure are read; the structure row itself is not
                // part of the result.
                IQueryable<vocipagaselezioni> lstvoci = DNROC.vocipagaselezioni.Where(vocipagaselezioni => vocipagaselezioni.IdSelezione == idstruttura);
                // The join is an inner join, so an item whose IdVoce matches no vocipaga row is
                // dropped from ListaVoci. ToList on both levels runs the whole query before the
                // context is disposed.
                var item = (
                          from vocipagaselezioni in lstvoci
                          select new
                          {
                              Id = vocipagaselezioni.Id,
                              IdSelezione = vocipagaselezioni.IdSelezione,
                              Descrizione = vocipagaselezioni.Descrizione,
                              IdContratto = vocipagaselezioni.IdContratto,
                              Tipo = vocipagaselezioni.Tipo,
                              Mese = vocipagaselezioni.Mese,
                              vocipagaselezionivoci = (
                                                      from vocipagaselezionivoci in vocipagaselezioni.vocipagaselezionivoci
                                                      join vocipaga in DNROC.vocipaga on vocipagaselezionivoci.IdVoce equals vocipaga.Id
                                                      select new
                                                      {
                                                          Id = vocipagaselezionivoci.Id,
                                                          Progressivo = vocipagaselezionivoci.Progressivo,
                                                          IdVoce = vocipagaselezionivoci.IdVoce,
                                                          Codice = vocipaga.Codice,
                                                          Descrizione = vocipaga.Descrizione,
                                                          IdContratto = vocipaga.IdContratto
                                                      }
                                                      ).ToList()
                          }
                          ).ToList();
                Vocipagaselezioni itemsel;
                Vocipagaselezionivoci itemdet;
                foreach (var recSel in item)
                {
                    itemsel = new Vocipagaselezioni();
                    itemsel.Id = recSel.Id;
                    itemsel.IdSelezione = recSel.IdSelezione;
                    itemsel.Descrizione = recSel.Descrizione;
                    // A selection with no contract of its own takes the structure's contract; if
                    // the structure's IdContratto is also null, Value throws.
                    if (recSel.IdContratto == null)
                        itemsel.IdContratto = recApo1.IdContratto.Value;
                    else
                        itemsel.IdContratto = recSel.IdContratto.Value;
                    itemsel.Tipo = recSel.Tipo;
                    itemsel.Mese = recSel.Mese;
                    itemsel.ListaVoci = new ObservableCollection<Vocipagaselezionivoci>();
                    foreach (var recDet in recSel.vocipagaselezionivoci)
                    {
                        itemdet = new Vocipagaselezionivoci();
                        itemdet.Id = recDet.Id;
                        itemdet.IdSelezione = recSel.Id;
                        itemdet.Progressivo = recDet.Progressivo;
                        itemdet.IdVoce = recDet.IdVoce;
                        itemdet.Codice = recDet.Codice;
                        itemdet.Descrizione = recDet.Descrizione;
                        // swStandard marks items whose pay item belongs to no contract: a vocipaga
                        // IdContratto of null gives true, and a contract id such as 5 gives false.
                        if (recDet.IdContratto == null)
                            itemdet.swStandard = true;
                        else
                            itemdet.swStandard = false;
                        itemsel.ListaVoci.Add(itemdet);
                    }
                    // The list is rebuilt in sorted order, replacing the instance filled above.
                    // Items with equal Progressivo keep their query order because OrderBy is
                    // stable.
                    itemsel.ListaVoci = new ObservableCollection<Vocipagaselezionivoci>(itemsel.ListaVoci.OrderBy(o => o.Progressivo));
                    lt.Add(itemsel);
                }
            }
            ObservableCollection<Vocipagaselezioni> lto = new ObservableCollection<Vocipagaselezioni>(lt.OrderBy(o => o.Id));
            return lto;
        }

        /// <summary>
        /// Inserts or updates one structure row. An Id of 0, or an Id that is not found, creates a
        /// new row. All five fields are overwritten from the model, and the method returns what
        /// Salvadati returns.
        /// </summary>
        internal bool AggiornaStrutture(Vocipagaselezioni itemdarec)
        {
            bool esito = false;
            if (itemdarec.Id == 0)
                esito = true;
            using (LibreriaDBContext contestoDR = new LibreriaDBContext())
            {
                // verifico se il record è nulla
                vocipagaselezioni rec = contestoDR.vocipagaselezioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (rec == null)
                {
                    rec = new vocipagaselezioni();
                    contestoDR.Add(rec);
                }
                rec.Descrizione = itemdarec.Descrizione;
                rec.IdContratto = itemdarec.IdContratto;
                rec.IdSelezione = itemdarec.IdSelezione;
                rec.Tipo = itemdarec.Tipo;
                rec.Mese = itemdarec.Mese;
                Boolean sw = GestioneDB.Salvadati(contestoDR);
                // Copied after the save so a newly inserted row's generated Id reaches the caller
                // for later calls.
                itemdarec.Id = rec.Id;
                return sw;
            }
        }

        /// <summary>
        /// Copies a structure under a new description. The header keeps contract, Tipo and Mese,
        /// and each child selection is copied with the IdVoce and Progressivo of its items. Child
        /// copies get no IdContratto, so CaricaSelezioni reports them with the structure's
        /// contract. First throws if idstruttura does not exist. Example: a structure with two
        /// selections of three items each yields one new header, two selections and six items.
        /// </summary>
        internal void DuplicaStrutture(Int32 idstruttura, string descrizione)
        {
            using (LibreriaDBContext contestoDR = new LibreriaDBContext())
            {
                vocipagaselezioni itemdarec = contestoDR.vocipagaselezioni.First(x => x.Id == idstruttura);
                vocipagaselezioni nrec = new vocipagaselezioni();
                nrec.Descrizione = descrizione;
                nrec.IdContratto = itemdarec.IdContratto;
                nrec.Tipo = itemdarec.Tipo;
                nrec.Mese = itemdarec.Mese;
                contestoDR.vocipagaselezioni.Add(nrec);
                // The new structure is saved first so bridator generated Id exists before the children
                // point to it through IdSelezione.
                GestioneDB.Salvadati(contestoDR);
                // ToList loads the children and their items before the loop. The saves inside the
                // loop then do not run while the query is still being read, and the new children,
                // whose IdSelezione is nrec.Id, are not picked up again.
                foreach (vocipagaselezioni rs in contestoDR.vocipagaselezioni.Include("vocipagaselezionivoci").Where(x => x.IdSelezione == itemdarec.Id).ToList())
                {
                    vocipagaselezioni nrecv = new vocipagaselezioni();
                    nrecv.IdSelezione = nrec.Id;
                    nrecv.Descrizione = rs.Descrizione;
                    nrecv.Tipo = rs.Tipo;
                    nrecv.Mese = rs.Mese;
                    contestoDR.vocipagaselezioni.Add(nrecv);
                    foreach (vocipagaselezionivoci rsv in rs.vocipagaselezionivoci.ToList())
                    {
                        vocipagaselezionivoci rnsv = new vocipagaselezionivoci();
                        rnsv.IdVoce = rsv.IdVoce;
                        rnsv.Progressivo = rsv.Progressivo;
                        // Added through the navigation collection, so the item's link to nrecv is
                        // set from the relationship when the save runs.
                        nrecv.vocipagaselezionivoci.Add(rnsv);
                    }
                    // Saving once per child commits each child selection together with bridator copied
                    // items; a failure leaves the earlier children in place.
                    GestioneDB.Salvadati(contestoDR);
                }
            }
        }

        /// <summary>
        /// Saves a selection and replaces all of bridator items: existing items are deleted, the header
        /// is saved, then ListaVoci is inserted anew with bridator Progressivo values. Returns the
        /// outcome of the header save only, not of the items save.
        /// </summary>
        internal bool AggiornaSelezioni(Vocipagaselezioni itemdarec)
        {
            bool esito = false;
            if (itemdarec.Id == 0)
                esito = true;

            using (LibreriaDBContext contestoDR = new LibreriaDBContext())
            {
                // verifico se il record è nulla
                vocipagaselezioni rec = contestoDR.vocipagaselezioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (rec == null)
                {
                    rec = new vocipagaselezioni();
                    contestoDR.Add(rec);
                }
                else
                {
                    // Stored items are removed one at a time by Id. The deletions go out with the
                    // header save below, before the new items are added.
                    Int32 idselezione;
                    foreach (Int32 idsel in contestoDR.vocipagaselezionivoci.Where(x => x.IdSelezione == itemdarec.Id).Select(x => x.Id).ToList())
                    {
                        idselezione = idsel;
                        contestoDR.Remove(contestoDR.vocipagaselezionivoci.FirstOrDefault(x => x.Id == idselezione));
                    }
                }
                rec.Descrizione = itemdarec.Descrizione;
                rec.IdContratto = itemdarec.IdContratto;
                rec.IdSelezione = itemdarec.IdSelezione;
                rec.Tipo = itemdarec.Tipo;
                rec.Mese = itemdarec.Mese;
                Boolean sw = GestioneDB.Salvadati(contestoDR);
                // inserimento dei dettagli
                foreach (Vocipagaselezionivoci recv in itemdarec.ListaVoci)
                {
                    // A null ListaVoci makes this loop throw after the header has already been
                    // saved.
                    vocipagaselezionivoci nrecv = new vocipagaselezionivoci();
                    nrecv.IdSelezione = rec.Id;
                    nrecv.Progressivo = recv.Progressivo;
                    nrecv.IdVoce = recv.IdVoce;
                    contestoDR.Add(nrecv);
                }
                // Example: a stored selection with three items, saved with a ListaVoci of two,
                // ends with exactly two item rows carrying the Progressivo values passed in.
                GestioneDB.Salvadati(contestoDR);
                itemdarec.Id = rec.Id;
                return sw;
            }
        }

        /// <summary>
        /// Asks the user for a template type and overwrites that standard template's items with
        /// itemdarec.ListaVoci. The input is upper-cased, so "m" selects the Mensile template.
        /// Anything other than O, G or M shows an error and changes nothing. A template is found by
        /// a null IdContratto plus its Tipo; a missing one is created with the description chosen
        /// in the switch.
        /// </summary>
        internal void AggiornaStandard(Vocipagaselezioni itemdarec)
        {
            InputBox inp = new InputBox("Imposta il tipo (O/G/M)", Controlli.TipoTexbox.Testo, 1);
            if (!inp.ShowDialog())
                return;
            string tipo = ((Object)inp.Valore).ToString().ToUpper();
            string tipodesc = string.Empty;
            switch (tipo)
            {
                case "O":
                    tipodesc = "Oraria";
                    break;

                case "G":
                    tipodesc = "Giornaliera";
                    break;

                case "M":
                    tipodesc = "Mensile";
                    break;
            }
            // Checked apart from the switch, which leaves tipodesc empty for unknown input.
            if (tipo != "O" && tipo != "G" && tipo != "M")
            {
                MessageBox.Show("Tipo struttura standard errato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                Boolean sw = false;

                using (LibreriaDBContext contestoDR = new LibreriaDBContext())
                {
                    // cerco il recora a struttura standard
                    vocipagaselezioni recitem = contestoDR.vocipagaselezioni.FirstOrDefault(z => z.IdContratto == null && z.Tipo == tipo);
                    // When the template exists, only its items are replaced; its Descrizione and
                    // other fields are kept.
                    if (recitem != null)
                    {
                        // improvviso rimuovo tutte le selezioni
                        foreach (vocipagaselezionivoci recv in contestoDR.vocipagaselezionivoci.Where(x => x.IdSelezione == recitem.Id))
                            contestoDR.Remove(recv);
                        GestioneDB.Salvadati(contestoDR);
                    }
                    else
                    {
                        // A new template is saved before bridator items so that recitem.Id is assigned.
                        recitem = new vocipagaselezioni();
                        recitem.Tipo = tipo;
                        recitem.Descrizione = tipodesc;
                        contestoDR.Add(recitem);
                        sw = true;
                        GestioneDB.Salvadati(contestoDR);
                    }
                    // inserimento dei dettagli
                    foreach (Vocipagaselezionivoci recv in itemdarec.ListaVoci)
                    {
                        // In both branches recitem already has a saved Id here, so the same loop
                        // serves new and existing templates.
                        vocipagaselezionivoci nrecv = new vocipagaselezionivoci();
                        nrecv.IdSelezione = recitem.Id;
                        nrecv.Progressivo = recv.Progressivo;
                        nrecv.IdVoce = recv.IdVoce;
                        contestoDR.Add(nrecv);
                        // Each item is committed on bridator own, so a failure partway leaves only the
                        // earlier items stored.
                        GestioneDB.Salvadati(contestoDR);
                    }
                }
            }
        }

        /// <summary>
        /// Deletes a selection's items and then the selection itself, in one save. If no row has
        /// the given Id, nothing is removed, but Salvadati still runs and its result is returned.
        /// </summary>
        internal bool CancellaSelezioni(Vocipagaselezioni itemdacanc)
        {
            using (LibreriaDBContext contestoDR = new LibreriaDBContext())
            {
                // verifico se il record è nulla
                vocipagaselezioni cancitem = contestoDR.vocipagaselezioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // rimuovo prima il dettaglio
                    Int32 idselezione;
                    // The Ids are collected with ToList first, then each item is loaded and marked
                    // for removal. The header is removed after its items, and all of them are
                    // saved together.
                    foreach (Int32 idsel in contestoDR.vocipagaselezionivoci.Where(x => x.IdSelezione == cancitem.Id).Select(x => x.Id).ToList())
                    {
                        idselezione = idsel;
                        contestoDR.Remove(contestoDR.vocipagaselezionivoci.FirstOrDefault(x => x.Id == idselezione));
                    }
                    contestoDR.Remove(cancitem);
                }
                return GestioneDB.Salvadati(contestoDR);
            }
        }
        #endregion

    }
}
