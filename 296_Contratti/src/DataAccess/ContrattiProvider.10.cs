/*
 * Reads and writes contract data through a fresh LibreriaDBContext opened and disposed inside each
 * method, so no tracked entity outlives a call. Read methods copy database rows into model
 * objects, mostly through GestioneDB.CopiaProprieta, and return them in ObservableCollections for
 * binding. Save methods either replace a whole group of rows, or look up a row by Id and add a new
 * one when it is missing before copying values onto it. Other methods serialize a contract to XML,
 * work out the next free codes, merge one pay item into another, and duplicate increases from one
 * contract to another.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.Serialization;
using System.Xml;
using Contratti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;


namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {
        /// <summary>
        /// Loads the shared selection of the given type, meaning the one with no contract, together
        /// with bridator pay items, or returns null when none exists.
        /// </summary>
        internal Vocipagaselezioni CercaSelezioneStandard(string tipo)
        {
            Vocipagaselezioni selezione = null;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Only a selection whose IdContratto is null counts as the shared one, and the
                // first row matching the type is used.
                var lista = context.vocipagaselezioni.FirstOrDefault(x => x.IdContratto == null && x.Tipo == tipo);
                if (lista != null)
                {
                    selezione = new Vocipagaselezioni();
                    selezione.Id = lista.Id;
                    selezione.Tipo = lista.Tipo;
                    selezione.ListaVoci = new ObservableCollection<Vocipagaselezionivoci>();
                    // The selection's items are joined to vocipaga so each item can carry the
                    // Codice and Descrizione of the pay item it points to.
                    var lista1 = context.vocipagaselezionivoci
                                 .Join(context.vocipaga,
                                        vocipagaselezionivoci => vocipagaselezionivoci.IdVoce,
                                        vocipaga => vocipaga.Id,
                                        (vocipagaselezionivoci, vocipaga) => new
                                        {
                                            vocipagaselezionivoci = vocipagaselezionivoci,
                                            vocipaga = vocipaga
                                        }).Where(h__TransparentIdentifier0 => h__TransparentIdentifier0.vocipagaselezionivoci.IdSelezione == lista.Id)
                                 .Select(h__TransparentIdentifier0 => new
                                 {
                                     Id = h__TransparentIdentifier0.vocipagaselezionivoci.Id,
                                     Progressivo = h__TransparentIdentifier0.vocipagaselezionivoci.Progressivo,
                                     vocipaga = h__TransparentIdentifier0.vocipaga
                                 })
                                .ToList();
                    foreach (var item in lista1)
                    {
                        Vocipagaselezionivoci voce = new Vocipagaselezionivoci();
                        voce.Id = item.Id;
                        // IdSelezione is taken from the selection row, since the projection above
                        // does not carry it.
                        voce.IdSelezione = lista.Id;
                        voce.Progressivo = item.Progressivo;
                        voce.IdVoce = item.vocipaga.Id;
                        voce.Codice = item.vocipaga.Codice;
                        voce.Descrizione = item.vocipaga.Descrizione;
                        selezione.ListaVoci.Add(voce);
                    }
                    // The list is rebuilt in Progressivo order, because the join gives no order;
                    // items with Progressivo 3, 1, 2 end up as 1, 2, 3.
                    selezione.ListaVoci = new ObservableCollection<Vocipagaselezionivoci>(selezione.ListaVoci.OrderBy(o => o.Progressivo));
                }
            }

            return selezione;
        }

        internal void CancellaValoriPaga(int idlivello)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The ids are gathered into a collection first, so the query is finished before
                // each row is fetched again and marked for removal.
                ObservableCollection<int> lista = new ObservableCollection<int>(context.valoripaga.Where(x => x.IdLivello == idlivello).Select(x => x.Id));
                foreach (var idvalorepaga in lista)
                {
                    context.Remove(context.valoripaga.First(x => x.Id == idvalorepaga));
                }
                // All removals for the level are saved together in one SaveChanges call; a level
                // with no values saves nothing.
                context.SaveChanges();
            }
        }

        public ObservableCollection<Elementicalcolo> CaricaElementiCalcoli(int idcontratto, int idelemento)
        {
            ObservableCollection<Elementicalcolo> lista = new ObservableCollection<Elementicalcolo>();

            Elementicalcolo recordliv;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Rows are filtered by both contract and element and sorted by Progressivo; each
                // is copied so the result stays usable after the context is disposed.
                foreach (var record in context.elementicalcolo.Where(z => z.IdContratto == idcontratto && z.IdElemento == idelemento).OrderBy(z => z.Progressivo))
                {
                    recordliv = new Elementicalcolo();
                    GestioneDB.CopiaProprieta(record, recordliv);
                    lista.Add(recordliv);
                }
            }


            return lista;
        }

        public bool AggiornaElementiCalcoli(ObservableCollection<Elementicalcolo> listaelementicalcolo)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Cancella i records
                Elementicalcolo recordec = listaelementicalcolo.FirstOrDefault();
                // The contract and element of the first item choose which stored rows are deleted,
                // so every item in the list is expected to share that pair.
                var lstcancella = context.elementicalcolo.Where(z => z.IdContratto == recordec.IdContratto && z.IdElemento == recordec.IdElemento);
                foreach (var record in lstcancella)
                    context.Remove(record);
                // Inserisci la nuova lista
                foreach (var record in listaelementicalcolo)
                {
                    // Each item is added as a new entity rather than matched to an old row, so
                    // after the save the stored rows for that pair are exactly the list's items.
                    elementicalcolo recordliv = new elementicalcolo();
                    GestioneDB.CopiaProprieta(record, recordliv);
                    context.Add(recordliv);
                }
                // The deletes and inserts are saved in a single Salvadati call, whose result is
                // returned to the caller.
                bool esitosalva = GestioneDB.Salvadati(context);
                return esitosalva;
            }
        }

       

        #region GESTIONE ALTRO CONTRATTO E COPIA

        internal void SerializzaContratto(int idcontratto, string nomefilexml)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var contratti = context.contratti.FirstOrDefault(x => x.Id == idcontratto);

                using (XmlWriter writer = XmlWriter.Create(nomefilexml))
                {
                    // The serializer is built for the runtime type of the loaded entity and writes
                    // it to the named file.
                    var dataContractSerializer = new DataContractSerializer(contratti.GetType());
                    dataContractSerializer.WriteObject(writer, contratti);
                    writer.Flush();
                    writer.Close();
                }
            }
        }

        internal int? getIdContrattoByCodice(int codice)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Looks up by the contract's Codice and returns its Id, or null when no contract
                // has that code.
                var contratti = context.contratti.FirstOrDefault(x => x.Codice == codice);
                if (contratti != null)
                    return contratti.Id;
                else
                    return null;
            }
        }

        internal Int16 getUltimoCodice(int altrocontr)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var vocipaga = context.vocipaga.FirstOrDefault(x => x.IdContratto == altrocontr);
                Int16 ultimo = 0;
                // A contract with no pay items gives 0, and Max is only run when at least one item
                // exists.
                if (vocipaga == null)
                    return 0;
                // For example, items with codes 10, 25 and 17 give 25.
                ultimo = context.vocipaga.Where(x => x.IdContratto == altrocontr).Max(x => x.Codice);
                return ultimo;
            }
        }

        internal int getprossimocontratto()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The next code is one more than the highest Codice in the whole contracts table;
                // a highest code of 41 gives 42.
                var progressivo = context.contratti.Max(x => x.Codice) + 1;
                return progressivo;
            }
        }


        internal int esisteVoce(int idaltrocontr, int valoreIntero)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var voce = context.vocipaga.FirstOrDefault(x => x.IdContratto == idaltrocontr && x.Codice == valoreIntero);
                // Returns 1 when the contract already has a pay item with that code and 0
                // otherwise, as an int rather than a bool.
                return voce == null ? 0 : 1;
            }
        }

        internal void AccorpaVocipaga(int idelementodaaccorpare, int idelementonuovo)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The item being merged is loaded before its references are moved, so it can be
                // removed at the end.
                var recordaccorpare = context.vocipaga.First(x => x.Id == idelementodaaccorpare);

                #region CEDOLINI
                // Payslip rows, accrual rows, calculation rows and selection items that point to
                // the old pay item are all repointed to the new one.
                foreach (var record in context.cedolinicorpo.Where(cedolinicorpo => cedolinicorpo.IdVoce == idelementodaaccorpare))
                {
                    record.IdVoce = idelementonuovo;
                }
                #endregion
                #region TIMBRATURE
                foreach (var record in context.rapportilavororatei.Where(rapportilavororatei => rapportilavororatei.VoceCedolino == idelementodaaccorpare))
                {
                    record.VoceCedolino = idelementonuovo;
                }
                #endregion
                #region CALCOLI
                foreach (var record in context.vocipagacalcoli.Where(vocipagacalcoli => vocipagacalcoli.IdVoce == idelementodaaccorpare))
                {
                    record.IdVoce = idelementonuovo;
                }
                #endregion
                #region SELEZIONI VOVI
                foreach (var record in context.vocipagaselezionivoci.Where(vocipagaselezionivoci => vocipagaselezionivoci.IdVoce == idelementodaaccorpare))
                {
                    record.IdVoce = idelementonuovo;
                }
                #endregion

                // The old pay item is removed and all the repointed references are saved in the
                // same SaveChanges call.
                context.Remove(recordaccorpare);
                context.SaveChanges();
            }
        }

        internal ObservableCollection<DateTime> GetDateDecorrenze(int idcontratti)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Collects the start dates of the pay values on every level of the contract,
                // reached through the level's contract, with each date given once and sorted
                // ascending.
                ObservableCollection<DateTime> lista = new ObservableCollection<DateTime>(context.valoripaga.Where(x => x.livelli.contratti.Id == idcontratti).Select(x => x.Decorrenza).Distinct().OrderBy(x => x));
                return lista;
            }
        }

        internal int getnuovocodice()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Works out the same value as getprossimocontratto: the highest contract Codice
                // plus one.
                var progressivo = context.contratti.Max(x => x.Codice) + 1;
                return progressivo;
            }
        }
        #endregion

        #region VALORI PAGA
        internal ObservableCollection<ValoriPaga> GetValoriPaga(int idvecchiolivello, int idelemento)
        {
            ObservableCollection<ValoriPaga> lista = new ObservableCollection<ValoriPaga>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Returns the values of one element on the given level, each copied into a model
                // object.
                foreach (var record in context.valoripaga.Where(valoripaga => valoripaga.IdLivello == idvecchiolivello && valoripaga.IdElemento == idelemento))
                {
                    ValoriPaga record1 = new ValoriPaga();
                    GestioneDB.CopiaProprieta(record, record1);
                    lista.Add(record1);
                }

                return lista;
            }
        }

        internal void AggiornaValoriPaga(ValoriPaga valore)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Looks up the row by the model's Id; when there is none, a new entity is added to
                // the context before the values are copied onto it.
                var valori = context.valoripaga.FirstOrDefault(x => x.Id == valore.Id);
                if (valori == null)
                {
                    valori = new valoripaga();
                    context.Add(valori);
                }
                GestioneDB.CopiaProprieta(valore, valori);
                // Whether the row was found or new, a single save writes it; the result of
                // Salvadati is not passed back.
                GestioneDB.Salvadati(context);
            }

        }
        #endregion

        #region MAGGIORAZIONI
        internal void DuplicaMaggiorazioni(int idvecchio, int idnuovo)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Each increase of the old contract is added again under the new contract id with
                // its type and value; other fields keep their default values.
                foreach (var record in context.contrattimaggiorazioni.Where(x => x.IdContratto == idvecchio))
                {
                    contrattimaggiorazioni newrecord = new contrattimaggiorazioni();
                    newrecord.IdContratto = idnuovo;
                    newrecord.IdTipiMaggiorazione = record.IdTipiMaggiorazione;
                    newrecord.Valore = record.Valore;
                    context.Add(newrecord);
                }
                GestioneDB.Salvadati(context);
            }
        }
        #endregion

        internal void AggiornaApprendistatoAnzianita(ApprendistatoAnzianita anzianita)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Same pattern as the pay values: update the row with this Id, or add a new one
                // when it is missing.
                var record = context.apprendistatoanzianita.FirstOrDefault(x => x.Id == anzianita.Id);
                if (record == null)
                {
                    record = new apprendistatoanzianita();
                    context.Add(record);
                }
                GestioneDB.CopiaProprieta(anzianita, record);
                GestioneDB.Salvadati(context);
            }
        }

        #region FLAGTURNI
        public ObservableCollection<Bancaore> CaricaBancaOre()
        {
            ObservableCollection<Bancaore> lista = new ObservableCollection<Bancaore>();

            Bancaore recordliv;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Loads every hour bank row with no filter and copies each one into a model
                // object.
                foreach (var record in context.bancaore.Select(bancaore => bancaore))
                {
                    recordliv = new Bancaore();
                    GestioneDB.CopiaProprieta(record, recordliv);
                    lista.Add(recordliv);
                }
            }
            return lista;
        }
        #endregion

        internal bool CheckSettore(int idcontratto)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var contratti = context.aziendeattivitacontratti.FirstOrDefault(x => x.IdContratto == idcontratto);
                // Returns true when no company activity refers to the contract, and false as soon
                // as one does.
                return contratti == null ? true : false;
            }
        }

        #region CTRPREVEDI

        public void AggiornaCtrPrevedi(CtrPrevedi ctr)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // Finds the row by Id and adds a new entity when it is missing, so the same call
                // serves for insert and update.
                var ctrprevedi = context.ctrprevedi.FirstOrDefault(x => x.Id == ctr.Id);
                if (ctrprevedi == null)
                {
                    ctrprevedi = new ctrprevedi();
                    context.Add(ctrprevedi);
                }
                GestioneDB.CopiaProprieta(ctr, ctrprevedi);
                GestioneDB.Salvadati(context);
            }

        }
        public void CancellaCtrPrevedi(CtrPrevedi ctr)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var ctrprevedi = context.ctrprevedi.FirstOrDefault(x => x.Id == ctr.Id);
                // When no row has the given Id, nothing is removed and nothing is saved.
                if (ctrprevedi != null)
                {
                    context.Remove(ctrprevedi);
                    GestioneDB.Salvadati(context);
                }
            }

        }
        #endregion
    }
}
