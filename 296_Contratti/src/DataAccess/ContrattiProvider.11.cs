/*
 * Imports a contract from an XML file written by DataContractSerializer, storing it as a new
 * contract with the next free code and copying each child collection with fresh ids. Foreign keys
 * to shared lookup rows are remapped through an in-memory list of old-to-new id pairs, keyed by
 * table name: AggiornaTravasi fills it and LeggiTravasi reads it. The Cerca helpers check that
 * list first, then look for a matching database row, and create one if none exists. The import
 * order matters, because levels, pay items and root selections must be saved and mapped before the
 * rows that point to them. The rest of the file reads level pay values by exact date and loads two
 * reference lists sorted by code.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaWS.WSUpdateContratti;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.Serialization;
using System.Windows;
using System.Xml;

namespace Contratti.DataAccess
{
    public partial class ContrattiProvider
    {

        /// <summary>
        /// Runs the whole import in steps: contract, contract children, levels, pay items,
        /// selections, then apprenticeship. ListaTravasi is replaced first, so mappings from an
        /// earlier import cannot be matched. Several SaveChanges calls happen before the end, so
        /// rows saved before a later exception stay in the database.
        /// </summary>
        internal void ImportaContratto(string nomefilexml)
        {

            //carico i travasi
            ListaTravasi = new ObservableCollection<Model.Travasi>();

            // One context holds the new contract and all bridator children. The lookup helpers open
            // their own contexts and save at once, so they return real ids before this context
            // saves.
            using (var context = new LibreriaDBContext())
            {

                // A missing or unreadable file throws here, before any row is written.
                using (XmlReader reader = XmlReader.Create(nomefilexml))
                {

                    //qui mi serve per trovarmi il codice per saltare alla creazione del contratto
                    int codice = getprossimocontratto();

                    //deserializzazzione
                    DataContractSerializer ser = new DataContractSerializer(typeof(contratti));
                    // Passing true for verifyObjectName means the root element must match the data
                    // contract name of contratti, or ReadObject throws. The deserialized graph
                    // also carries navigation objects such as elementiretributivi, which the
                    // lookup helpers use to rebuild foreign keys.
                    contratti s = (contratti)ser.ReadObject(reader, true);
                    // The using block would also dispose the reader; closing it here frees the
                    // file before the database work starts.
                    reader.Close();

                    //STEP1 Contratti
                    if (s == null)
                    {
                        // Nothing has been saved at this point, so returning leaves the database
                        // unchanged.
                        MessageBox.Show("Impossibile importare il contratto");
                        return;
                    }

                    //Contratto

                    var newcontratto = new contratti();

                    // The properties are copied into a new entity, so the deserialized object
                    // itself is never added to the context.
                    GestioneDB.CopiaProprieta(s, newcontratto);

                    // Id 0 lets the database assign the key, and Codice is replaced by the value
                    // read at the start, so the import never reuses the code stored in the XML.
                    newcontratto.Id = 0;
                    newcontratto.Codice = codice;

                    context.contratti.Add(newcontratto);
                    // Saving now gives newcontratto a real Id, which level pay values use later.
                    context.SaveChanges();

                    //STEP2 ELEMENTI CONTRATTO

                    //Ferie
                    foreach (contrattiferie cf in s.contrattiferie)
                    {
                        var nuovocontrattoferie = new contrattiferie();
                        GestioneDB.CopiaProprieta(cf, nuovocontrattoferie);
                        nuovocontrattoferie.Id = 0;
                        // Children are added through the contract's navigation collection, so
                        // Entity Framework sets their contract key on save.
                        newcontratto.contrattiferie.Add(nuovocontrattoferie);

                    }
                    // Saves the holiday rows before the next collection is processed.
                    context.SaveChanges();


                    //Maggiorazioni
                    foreach (contrattimaggiorazioni cm in s.contrattimaggiorazioni)
                    {
                        var nuovomaggiorazione = new contrattimaggiorazioni();

                        GestioneDB.CopiaProprieta(cm, nuovomaggiorazione);
                        nuovomaggiorazione.Id = 0;
                        // The type is resolved from the navigation object, not from the copied id,
                        // so a row whose tipimaggiorazione is null throws inside
                        // CercaTipiMaggiorazione.
                        nuovomaggiorazione.IdTipiMaggiorazione = CercaTipiMaggiorazione(cm.tipimaggiorazione);

                        newcontratto.contrattimaggiorazioni.Add(nuovomaggiorazione);
                    }
                    context.SaveChanges();


                    //Elementi Calcolo    
                    foreach (elementicalcolo ec in s.elementicalcolo)
                    {
                        var nuovoec = new elementicalcolo();

                        GestioneDB.CopiaProprieta(ec, nuovoec);
                        nuovoec.Id = 0;

                        // The copied IdElemento holds the source database's key; CercaElemento
                        // swaps it for the matching id in this database.
                        nuovoec.IdElemento = CercaElemento(ec.elementiretributivi);

                        newcontratto.elementicalcolo.Add(nuovoec);

                    }
                    context.SaveChanges();


                    //eventuali Integrazioni  che hanno i profili collegati
                    foreach (integrazioni i in s.integrazioni)
                    {
                        var nuovaintegrazione = new integrazioni();

                        GestioneDB.CopiaProprieta(i, nuovaintegrazione);
                        nuovaintegrazione.Id = 0;

                        // Profiles hang off their integration and are saved with it by the
                        // SaveChanges after the loop.
                        foreach (integrazioniprofili ip in i.integrazioniprofili)
                        {
                            var nuovointegrazioneprofilo = new integrazioniprofili();

                            GestioneDB.CopiaProprieta(ip, nuovointegrazioneprofilo);
                            nuovointegrazioneprofilo.Id = 0;
                            nuovaintegrazione.integrazioniprofili.Add(nuovointegrazioneprofilo);
                        }

                        newcontratto.integrazioni.Add(nuovaintegrazione);
                    }
                    // Saves the integrations together with their profiles.
                    context.SaveChanges();




                    //STEP3 LIVELLI

                    foreach (livelli l in s.livelli)
                    {
                        // Each level is copied with its elements, contract checks and pay values,
                        // and is then saved on its own.
                        var nuovolivello = new livelli();

                        GestioneDB.CopiaProprieta(l, nuovolivello);
                        nuovolivello.Id = 0;

                        foreach (livellielementi le in l.livellielementi)
                        {
                            var nuovolivelloelemento = new livellielementi();
                            GestioneDB.CopiaProprieta(le, nuovolivelloelemento);
                            nuovolivelloelemento.Id = 0;
                            // Level elements get their element key remapped the same way as
                            // calculation elements.
                            nuovolivelloelemento.IdElemento = CercaElemento(le.elementiretributivi);

                            nuovolivello.livellielementi.Add(nuovolivelloelemento);
                        }


                        foreach (ctrprevedi c in l.ctrprevedi)
                        {
                            var nuovoctrprevedi = new ctrprevedi();
                            GestioneDB.CopiaProprieta(c, nuovoctrprevedi);
                            nuovoctrprevedi.Id = 0;
                            // These rows keep their copied fields and only get a new id.
                            nuovolivello.ctrprevedi.Add(nuovoctrprevedi);

                        }

                        foreach (valoripaga v in l.valoripaga)
                        {
                            var nuovovaloripaga = new valoripaga();
                            GestioneDB.CopiaProprieta(v, nuovovaloripaga);
                            nuovovaloripaga.Id = 0;
                            // Only a value that had a contract key is moved to the new contract.
                            // For example, IdContratto 7 in the XML becomes newcontratto.Id, say
                            // 42, while null stays null.
                            if (nuovovaloripaga.IdContratto.HasValue) nuovovaloripaga.IdContratto = newcontratto.Id;
                            // CercaElemento is called for every level pay value, so each one needs
                            // its elementiretributivi object.
                            nuovovaloripaga.IdElemento = CercaElemento(v.elementiretributivi);

                            nuovolivello.valoripaga.Add(nuovovaloripaga);
                        }

                        // Adding the level to the saved contract attaches the level and all its
                        // new children, so one save writes them together.
                        newcontratto.livelli.Add(nuovolivello);
                        //salvo per poter recuperare l'id del livello
                        context.SaveChanges();

                        //aggiorno i travasi per la tabella
                        AggiornaTravasi("livelli", l.Id, nuovolivello.Id);

                    }
                    //vediamo i valori elementi su apprendistato
                    foreach (valoripaga vlivello in s.valoripaga.Where(x => x.IdLivello == null))
                    {
                        // Only values with no level are copied here; values with a level were
                        // copied under their level in step 3.
                        var nuovovaloripaga = new valoripaga();
                        GestioneDB.CopiaProprieta(vlivello, nuovovaloripaga);
                        nuovovaloripaga.Id = 0;

                        // The element key is remapped the same way as for level values.
                        nuovovaloripaga.IdElemento = CercaElemento(vlivello.elementiretributivi);

                        newcontratto.valoripaga.Add(nuovovaloripaga);
                    }
                    // Saves the level-free pay values.
                    context.SaveChanges();



                    //STEP4 Voci Paga
                    foreach (vocipaga vp in s.vocipaga)
                    {
                        var nuovavoci = new vocipaga();

                        GestioneDB.CopiaProprieta(vp, nuovavoci);
                        nuovavoci.Id = 0;


                        // CercaBancaOre returns null when the pay item has no bank-hours row, so
                        // IdBancaOre is cleared in that case.
                        nuovavoci.IdBancaOre = CercaBancaOre(vp.bancaore);
                        // Each link is remapped only if it was set in the XML, and then the
                        // matching navigation object is used for the lookup.
                        if (vp.CollegamentoElemento.HasValue) nuovavoci.CollegamentoElemento = CercaElemento(vp.elementiretributivi);
                        if (vp.CollegamentoPresenze.HasValue) nuovavoci.CollegamentoPresenze = CercaCodicePresenza(vp.presenzecodici);
                        if (vp.CollegamentoMaggiorazione.HasValue) nuovavoci.CollegamentoMaggiorazione = CercaTipiMaggiorazione(vp.tipimaggiorazione);
                        newcontratto.vocipaga.Add(nuovavoci);

                        foreach (vocipagacalcoli vpc in vp.vocipagacalcoli)
                        {
                            var nuovevpc = new vocipagacalcoli();
                            GestioneDB.CopiaProprieta(vpc, nuovevpc);
                            nuovevpc.Id = 0;
                            // Calculation rows are saved with their pay item by the save below.
                            nuovavoci.vocipagacalcoli.Add(nuovevpc);

                        }
                        // Each pay item is saved before bridator mapping is recorded, because step 5
                        // looks up the new pay item ids through "vocipaga".
                        context.SaveChanges();

                        // Step 5 reads these pairs under the name "vocipaga". CercaVoceStandard
                        // stores its pairs under the same name, and LeggiTravasi returns the first
                        // pair it finds.
                        AggiornaTravasi("vocipaga", vp.Id, nuovavoci.Id);

                    }

                    //STEP5 Selezioni
                    foreach (vocipagaselezioni vpsorigin in s.vocipagaselezioni.Where(x => x.IdSelezione == null))
                    {
                        // The first pass copies only selections with no parent, so their new ids
                        // are mapped before any child selection needs them.
                        var nuovovpsorigin = new vocipagaselezioni();
                        GestioneDB.CopiaProprieta(vpsorigin, nuovovpsorigin);
                        nuovovpsorigin.Id = 0;

                        newcontratto.vocipagaselezioni.Add(nuovovpsorigin);

                        // Each root selection is saved on its own so its new Id exists before it
                        // is mapped.
                        context.SaveChanges();

                        // Records the root selection's old and new ids for the second pass.
                        AggiornaTravasi("vocipagaselezioni", vpsorigin.Id, nuovovpsorigin.Id);
                    }

                    // The second pass copies child selections. Only root selections are in the
                    // map, so a child whose parent is itself a child gets a null IdSelezione.
                    foreach (vocipagaselezioni vps in s.vocipagaselezioni.Where(x => x.IdSelezione != null))
                    {
                        //devo trovarmi la corrispondenza

                        var nuovosel = new vocipagaselezioni();
                        GestioneDB.CopiaProprieta(vps, nuovosel);
                        nuovosel.Id = 0;
                        // LeggiTravasi returns null when the parent id is not in the map.
                        nuovosel.IdSelezione = LeggiTravasi("vocipagaselezioni", vps.IdSelezione);
                        newcontratto.vocipagaselezioni.Add(nuovosel);

                        // The item rows of a selection are copied only in this second pass.
                        foreach (vocipagaselezionivoci vpsv in vps.vocipagaselezionivoci)
                        {
                            var nuovovpsv = new vocipagaselezionivoci();
                            GestioneDB.CopiaProprieta(vpsv, nuovovpsv);
                            // The voce key is decided below, from the item's vocipaga navigation
                            // object.
                            nuovovpsv.Id = 0;

                            // A pay item tied to a contract was created in step 4, so bridator new id
                            // comes from the map. That lookup uses .Value, so an item missing from
                            // the map throws. Standard items with no contract are not copied by
                            // this import: they are matched in the database, or created if absent.
                            if (vpsv.vocipaga.IdContratto.HasValue)
                                nuovovpsv.IdVoce = LeggiTravasi("vocipaga", vpsv.IdVoce).Value; //cerco la corrispondenza nei travasi
                            else
                                nuovovpsv.IdVoce = CercaVoceStandard(vpsv.vocipaga); //la devo  cercare non il nessi travasi perchè non è trovabile un voce standard non è travasata, ma la creo se necessario

                            // Adding through the child selection sets the link to it on save.
                            nuovosel.vocipagaselezionivoci.Add(nuovovpsv);
                        }
                        // Saves each child selection together with its items.
                        context.SaveChanges();
                    }


                    //STEP7   Apprendistato
                    foreach (apprendistato a in s.apprendistato)
                    {
                        // The apprenticeship tree has four levels (apprenticeship, start dates,
                        // seniority, values), and it is added whole and saved by the last save.
                        var nuovoapprendistato = new apprendistato();

                        GestioneDB.CopiaProprieta(a, nuovoapprendistato);
                        nuovoapprendistato.Id = 0;
                        foreach (apprendistatodecorrenze ad in a.apprendistatodecorrenze)
                        {
                            var nuovoad = new apprendistatodecorrenze();

                            GestioneDB.CopiaProprieta(ad, nuovoad);
                            nuovoad.Id = 0;

                            nuovoapprendistato.apprendistatodecorrenze.Add(nuovoad);

                            foreach (apprendistatoanzianita aa in ad.apprendistatoanzianita)
                            {
                                var nuovoaa = new apprendistatoanzianita();

                                GestioneDB.CopiaProprieta(aa, nuovoaa);
                                nuovoaa.Id = 0;

                                nuovoad.apprendistatoanzianita.Add(nuovoaa);

                                foreach (apprendistatovalori av in aa.apprendistatovalori)
                                {
                                    var nuovoav = new apprendistatovalori();

                                    GestioneDB.CopiaProprieta(av, nuovoav);
                                    nuovoav.Id = 0;

                                    // The element key is remapped only when the source value had
                                    // one.
                                    if (av.IdElemento.HasValue) nuovoav.IdElemento = CercaElemento(av.elementiretributivi);

                                    // Level ids come from the pairs saved in step 3. A level that
                                    // was not part of this contract gives null.
                                    if (av.IdLivello.HasValue)
                                        nuovoav.IdLivello = LeggiTravasi("livelli", av.IdLivello);

                                    nuovoaa.apprendistatovalori.Add(nuovoav);

                                }

                            }

                        }
                        // Adds the full apprenticeship tree to the contract.
                        newcontratto.apprendistato.Add(nuovoapprendistato);

                    }
                    // Final save for the apprenticeship rows.
                    context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns the id of the matching maneuver type in this database. It checks the import map
        /// first, then a row with the same Descrizione and Tipo, and otherwise inserts a copy. It
        /// always records the pair, so later references in the same import are found in the map. A
        /// null argument throws on .Id.
        /// </summary>
        private int CercaTipiMaggiorazione(tipimaggiorazione oldtipimaggiorazione)
        {
            int risultato = 0;


            //200625 cerco prima nel log delle importazioni
            int? idtravasi = LeggiTravasi("tipimaggiorazione", oldtipimaggiorazione.Id);
            // Found in the map: no database access is needed.
            if (idtravasi.HasValue)
            {
                risultato = idtravasi.Value;

            }
            else

            //aggiunta tipo sennò nel caso in cui ci siano duplicazioni, non faccio altro che creare sempre la stessa maggiorazione senza mai trovarla nel database
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // A separate short-lived context is used and saved at once, so the returned id is
                // real before the import's main context saves, and it stays in place whatever
                // happens to the import afterwards.
                var newtipimaggiorazione = context.tipimaggiorazione.FirstOrDefault(x => x.Descrizione == oldtipimaggiorazione.Descrizione && x.Tipo == oldtipimaggiorazione.Tipo);

                if (newtipimaggiorazione == null)
                {
                    newtipimaggiorazione = new tipimaggiorazione();
                    GestioneDB.CopiaProprieta(oldtipimaggiorazione, newtipimaggiorazione);
                    // The copy gets a new key from the database instead of keeping the source id.
                    newtipimaggiorazione.Id = 0;
                    context.Add(newtipimaggiorazione);
                    context.SaveChanges();
                }


                // The pair is recorded whether the row was found or created.
                AggiornaTravasi("tipimaggiorazione", oldtipimaggiorazione.Id, newtipimaggiorazione.Id);
                risultato = newtipimaggiorazione.Id;
            }
            return risultato;
        }

        /// <summary>
        /// Resolves an element the same way as CercaTipiMaggiorazione, but a match needs the same
        /// Codice, Tipo and TipoCalcolo. A null argument throws on .Id.
        /// </summary>
        private int CercaElemento(elementiretributivi oldelementiretributivi)
        {
            int risultato = 0;

            //2000625   cerco prima nel log delle importazioni
            int? idtravasi = LeggiTravasi("elementiretributivi", oldelementiretributivi.Id);
            // A previous call in this import already resolved this source id.
            if (idtravasi.HasValue)
            {
                risultato = idtravasi.Value;

            }
            else
                using (LibreriaDBContext context = new LibreriaDBContext())
                {

                    //20060625 ho messo sempre il tipocalcolo  nell'identificazione dell'elemento sennò non funziona la ricerca
                    var newelementiretributivi = context.elementiretributivi.FirstOrDefault(x => x.Codice == oldelementiretributivi.Codice && x.Tipo == oldelementiretributivi.Tipo && x.TipoCalcolo == oldelementiretributivi.TipoCalcolo);

                    // No element matches all three fields, so a copy with a new key is inserted
                    // and saved at once.
                    if (newelementiretributivi == null)
                    {
                        newelementiretributivi = new elementiretributivi();
                        GestioneDB.CopiaProprieta(oldelementiretributivi, newelementiretributivi);
                        newelementiretributivi.Id = 0;
                        context.Add(newelementiretributivi);
                        context.SaveChanges();
                    }

                    // Later references to the same source element are resolved from the map.
                    AggiornaTravasi("elementiretributivi", oldelementiretributivi.Id, newelementiretributivi.Id);
                    risultato = newelementiretributivi.Id;
                }

            return risultato;
        }


        /// <summary>
        /// Same lookup pattern for bank-hours rows, except that null input gives null instead of
        /// throwing, and the match uses Descrizione only.
        /// </summary>
        private int? CercaBancaOre(bancaore oldbancaore)
        {
            int? risultato = null;

            if (oldbancaore != null)
            {
                //200625 cerco prima nel log delle importazioni
                int? idtravasi = LeggiTravasi("bancaore", oldbancaore.Id);
                if (idtravasi.HasValue)
                {
                    risultato = idtravasi;

                }
                else
                    using (LibreriaDBContext context = new LibreriaDBContext())
                    {
                        // When several rows share the description, the first one returned is used.
                        var newbancaore = context.bancaore.FirstOrDefault(x => x.Descrizione == oldbancaore.Descrizione);

                        if (newbancaore == null)
                        {
                            newbancaore = new bancaore();
                            GestioneDB.CopiaProprieta(oldbancaore, newbancaore);
                            newbancaore.Id = 0;
                            context.Add(newbancaore);
                            context.SaveChanges();
                        }

                        // Records the pair for the rest of this import.
                        AggiornaTravasi("bancaore", oldbancaore.Id, newbancaore.Id);
                        risultato = newbancaore.Id;
                    }
            }
            return risultato;
        }

        /// <summary>
        /// Resolves an attendance code. The match needs Codice, Descrizione, Tipo and swInputOre to
        /// be equal, otherwise a copy is inserted.
        /// </summary>
        private int CercaCodicePresenza(presenzecodici oldpresenzecodici)
        {
            int risultato = 0;

            //2000625 cerco prima nel log delle importazioni
            int? idtravasi = LeggiTravasi("presenzecodici", oldpresenzecodici.Id);
            if (idtravasi.HasValue)
            {
                risultato = idtravasi.Value;

            }
            else
                using (LibreriaDBContext context = new LibreriaDBContext())
                {
                    // All four fields must be equal, so a code that differs only in swInputOre
                    // leads to a new row.
                    var newpresenzecodici = context.presenzecodici.FirstOrDefault(x => x.Codice == oldpresenzecodici.Codice && x.Descrizione == oldpresenzecodici.Descrizione && x.Tipo == oldpresenzecodici.Tipo && x.swInputOre == oldpresenzecodici.swInputOre);

                    if (newpresenzecodici == null)
                    {
                        newpresenzecodici = new presenzecodici();
                        GestioneDB.CopiaProprieta(oldpresenzecodici, newpresenzecodici);
                        newpresenzecodici.Id = 0;
                        context.Add(newpresenzecodici);
                        context.SaveChanges();
                    }

                    // Records the pair for the rest of this import.
                    AggiornaTravasi("presenzecodici", oldpresenzecodici.Id, newpresenzecodici.Id);
                    risultato = newpresenzecodici.Id;
                }
            return risultato;
        }

        /// <summary>
        /// Resolves a standard pay item, one with no contract, used by selection items. It searches
        /// only rows whose IdContratto is null, and TipoVoceAutomatica must also match, null
        /// included, before it falls back to inserting a copy.
        /// </summary>
        private int CercaVoceStandard(vocipaga oldvocipaga)
        {
            int risultato = 0;

            //2000625 cerco prima nel log delle importazioni
            int? idtravasi = LeggiTravasi("vocipaga", oldvocipaga.Id);
            // The map is shared with the step 4 pay items under the same table name.
            if (idtravasi.HasValue)
            {
                risultato = idtravasi.Value;

            }
            else
                using (LibreriaDBContext context = new LibreriaDBContext())
                {

                    string selezione = string.IsNullOrEmpty(oldvocipaga.TipoVoceAutomatica) ? null : oldvocipaga.TipoVoceAutomatica;

                    vocipaga newvocipaga = null;

                    //200625 ho aggiunto le condizioni che devono essere vere al caso contrario, nel caso in cui sia una voce generica creo un ripopolamento errato
                    if (oldvocipaga.TipoVoceAutomatica == null)
                        newvocipaga = context.vocipaga.FirstOrDefault(x => x.IdContratto == null && x.Descrizione == oldvocipaga.Descrizione && x.Tipo == oldvocipaga.Tipo && x.TipoCompetenza == oldvocipaga.TipoCompetenza && x.TipoVoceAutomatica == null);
                    else
                        newvocipaga = context.vocipaga.FirstOrDefault(x => x.IdContratto == null && x.Descrizione == oldvocipaga.Descrizione && x.Tipo == oldvocipaga.Tipo && x.TipoCompetenza == oldvocipaga.TipoCompetenza && x.TipoVoceAutomatica == oldvocipaga.TipoVoceAutomatica);

                    // No standard item matches, so a copy is inserted. Its IdContratto comes from
                    // the source item, which in the import is always null.
                    if (newvocipaga == null)
                    {
                        newvocipaga = new vocipaga();
                        GestioneDB.CopiaProprieta(oldvocipaga, newvocipaga);
                        newvocipaga.Id = 0;
                        context.Add(newvocipaga);
                        context.SaveChanges();
                    }

                    // The pair is stored under "vocipaga", so a repeated standard item is then
                    // read from the map.
                    AggiornaTravasi("vocipaga", oldvocipaga.Id, newvocipaga.Id);
                    risultato = newvocipaga.Id;
                }

            return risultato;
        }




        /// <summary>
        /// Appends a pair without checking for one with the same table and source id. ListaTravasi
        /// must already exist, which ImportaContratto ensures.
        /// </summary>
        internal void AggiornaTravasi(string tabella, int idorigine, int iddestinazione)
        {

            // Pairs accumulate for the current import only, because ImportaContratto replaces the
            // list.
            ListaTravasi.Add(new Model.Travasi { Tabella = tabella, IdOrigine = idorigine, IdDestinazione = iddestinazione });

        }

        /// <summary>
        /// Returns the new id for a source id in the given table, or null when the source id is
        /// null or no pair exists. Table names are compared without regard to case, and when pairs
        /// repeat, the first one added wins.
        /// </summary>
        internal int? LeggiTravasi(string tabella, int? idorigine)
        {
            int? risultato = null;

            if (idorigine.HasValue)
            {
                // This is a linear scan of the whole list on every lookup.
                var record = ListaTravasi.FirstOrDefault(x => x.Tabella.ToLower() == tabella.ToLower() && x.IdOrigine == idorigine);

                if (record != null) risultato = record.IdDestinazione;

            }
            return risultato;

        }

        /// <summary>
        /// Returns one entry per level value of the contract whose Decorrenza exactly equals each
        /// given date. The inner join leaves out values with no level, which is why IdLivello.Value
        /// cannot be null here. A date given twice yields bridator rows twice.
        /// </summary>
        internal List<ValorePaga> GetValoriPagaUpdate(int idcontratto, List<DateTime> date)
        {
            // The result is empty when no date matches or the list of dates is empty.
            List<ValorePaga> lista = new List<ValorePaga>();

            // The context is only used to read rows, and nothing is saved.
            using (var context = new LibreriaDBContext())
            {

                //inseriamo un record per ogni date
                foreach (DateTime d in date)
                {

                    //per comodità mi cerco decorrenza direttamente valoripaga e fino al livello, ma non i valori contratto
                    foreach (valoripaga vp in context.valoripaga.Join(context.livelli, valoripaga => valoripaga.IdLivello, livelli => livelli.Id, (valoripaga, livelli) => new { valoripaga, livelli }).
                       Where(h => h.valoripaga.Decorrenza == d && h.livelli.IdContratto == idcontratto).
                       Select(h => h.valoripaga))
                    {

                        // Decorrenza is copied from the row, so it equals the date being
                        // processed.
                        lista.Add(new ValorePaga() { IdContratto = idcontratto, IdLivello = vp.IdLivello.Value, IdElemento = vp.IdElemento, Decorrenza = vp.Decorrenza, Valore = vp.Valore});

                    }
                }
            }

            return lista;
        }


         /// <summary>
         /// Loads every row of contrattiuniemens from the files context and copies each into a new
         /// object, so the returned items are not tied to a context. It then returns a new
         /// collection sorted by Codice.
         /// </summary>
         internal System.Collections.ObjectModel.ObservableCollection<contrattiuniemens> CaricaContrattiUniemens()
        {
            ObservableCollection<contrattiuniemens> originaluniemens = new ObservableCollection<contrattiuniemens>();

            contrattiuniemens newuniemens;

            using (var context = new LibreriaFilesContext())
            {

                // Rows are read in the order the database returns them, so they are sorted after
                // loading.
                foreach (contrattiuniemens cu in context.contrattiuniemens)
                {

                    newuniemens = new contrattiuniemens();
                    // CopiaProprieta fills the new object from the loaded row.
                    GestioneDB.CopiaProprieta(cu, newuniemens);

                    originaluniemens.Add(newuniemens);

                }

            }
        
        //devo riordinasre perchè dopo cosi non ho l'ordinamento
        ObservableCollection<contrattiuniemens> listacontratti = new ObservableCollection<contrattiuniemens>(originaluniemens.OrderBy(z => z.Codice));


            // The unsorted collection is dropped and only the sorted copy is returned.
            return listacontratti;
        }


         /// <summary>
         /// Same pattern as CaricaContrattiUniemens, except that each contratticnel row is copied
         /// into a Model.Contratticnel, and the result is sorted by Codice.
         /// </summary>
         internal ObservableCollection<Model.Contratticnel> CaricaContrattiCNEL()
        {
            ObservableCollection<Model.Contratticnel> originalecnel = new ObservableCollection<Model.Contratticnel>();

            Model.Contratticnel newcnel;

            using (var context = new LibreriaFilesContext())
            {

                foreach (contratticnel cc in context.contratticnel)
                {

                    newcnel = new Model.Contratticnel();
                    // The properties are copied across the two types, from the database row to the
                    // model object.
                    GestioneDB.CopiaProprieta(cc, newcnel);

                    originalecnel.Add(newcnel);

                }

            }

            // OrderBy gives an ascending sort by Codice and keeps rows with the same code in their
            // loaded order.
            ObservableCollection<Model.Contratticnel> listacontratti = new ObservableCollection<Model.Contratticnel>(originalecnel.OrderBy(z => z.Codice));

            return listacontratti;

        }




    }
}
