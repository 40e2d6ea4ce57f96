/*
 * Loads lookup data for charges and cash documents and writes changes to charge and cash rows in
 * the database. The constructor reads departments and services once and keeps them in fields,
 * which CaricaReparti and CaricaServizi hand back. The other methods each open their own
 * LibreriaDBContext and dispose it before returning, so no tracked entity lives beyond a single
 * call. Database rows and model objects are turned into each other with GestioneDB.CopiaProprieta.
 * AggiornaCassa saves a cash document together with its detail, VAT and payment rows, then links
 * the paid charges to it and records tourist tax per recipient.
 */
using Addebiti.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneErrori;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Addebiti.DataAccess
{
    /// <summary>
    /// Holds department and service lists that are filled at construction, so they show the
    /// database as it was when the provider was created.
    /// </summary>
    public class AddebitiProvider
    {
        ObservableCollection<Model.Destinatari> listadestinatari;
        ObservableCollection<Model.Destinatari> listadestinatariparcheggio;

        /// <summary>
        /// Filled only in the constructor; CaricaReparti returns this same instance, so changes
        /// made by a caller stay in the provider.
        /// </summary>
        ObservableCollection<Model.Reparti> listareparti;
        ObservableCollection<Model.Servizi> listaservizi;

        /// <summary>
        /// Queries the database at construction, so creating a provider costs round trips and fails
        /// if the database cannot be reached.
        /// </summary>
        public AddebitiProvider()
        {
            listareparti = new ObservableCollection<Model.Reparti>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Enumerating the DbSet directly loads every department row with no filter.
                foreach (Libreria.Model.reparti item in BRIRAFEN.reparti)
                {
                    Model.Reparti nuovaprocedura = new Model.Reparti();
                    Libreria.GestioneDB.CopiaProprieta(item, nuovaprocedura);
                    listareparti.Add(nuovaprocedura);
                }


                //***********Parte Servizi

                listaservizi = new ObservableCollection<Model.Servizi>();
                // The Where plus DefaultIfEmpty makes this a left join, so an article with no
                // matching goods group is still returned, with gruppimerce set to null. Only
                // articles with a non-null htlTipoServizio are read, and each carries its
                // servizireparti rows as a materialized list.
                var query = (from TArticoli in BRIRAFEN.articoli
                             from TGM in BRIRAFEN.gruppimerce.Where(z => z.Id == TArticoli.IdGruppoMerce).DefaultIfEmpty()
                             where TArticoli.htlTipoServizio != null
                             select new { articoli = TArticoli, gruppimerce = TGM, servizireparti = BRIRAFEN.servizireparti.Where(z => z.IdServizio == TArticoli.Id).ToList() }).ToList();

                foreach (var item in query)
                {
                    Model.Servizi newitem = new Model.Servizi();
                    GestioneDB.CopiaProprieta(item.articoli, newitem);

                    // Defaults to false so that an article with no goods group, or a group whose
                    // swFood is null, ends up with false rather than null.
                    newitem.swGruppoMerceologicoSoloFood = false;
                    if (item.gruppimerce != null && item.gruppimerce.swFood != null)
                        newitem.swGruppoMerceologicoSoloFood = item.gruppimerce.swFood;

                    // Always set, even when empty, so the Reparti count check below never sees
                    // null.
                    newitem.Reparti = new ObservableCollection<Model.Servizireparti>();
                    if (item.servizireparti != null && item.servizireparti.Count() != 0)
                    {
                        foreach (Libreria.Model.servizireparti reparti in item.servizireparti)
                        {
                            Model.Servizireparti newreparti = new Model.Servizireparti();
                            GestioneDB.CopiaProprieta(reparti, newreparti);
                            newitem.Reparti.Add(newreparti);
                        }
                    }

                    // A service is listed only when bridator type is "A" or it is linked to at least
                    // one department; other services never reach the list.
                    if (item.articoli.htlTipoServizio == "A" || newitem.Reparti.Count() != 0)
                        listaservizi.Add(newitem);

                }
            }
        }

        //*********Caricamento listino
        internal ObservableCollection<Model.Servizi> CaricaServizi()
        {
            // Returns the cached collection, not a copy.
            return listaservizi;
        }

        internal ObservableCollection<Model.Reparti> CaricaReparti()
        {
            return listareparti;
        }

        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> lista = new ObservableCollection<Strutturericettive>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Inner joins mean a structure whose company or activity row is missing is left
                // out of the result.
                var query =
                           (from TSR in BRIRAFEN.strutturericettive
                            join Taziende in BRIRAFEN.aziende on TSR.IdAzienda equals Taziende.Id
                            join Taziendeatt in BRIRAFEN.aziendeattivita on TSR.IdAttivita equals Taziendeatt.Id
                            select new
                            {
                                struttura = TSR,
                                codiceazienda = Taziende.Codice,
                                codiceattivita = Taziendeatt.Codice,
                            }).ToList();

                foreach (var item in query)
                {
                    Strutturericettive newitem = new Strutturericettive();
                    GestioneDB.CopiaProprieta(item.struttura, newitem);
                    newitem.CodiceAzienda = item.codiceazienda;
                    newitem.CodiceAttivita = item.codiceattivita;
                    lista.Add(newitem);
                }
            }
            return lista;
        }

        /// <summary>
        /// Deletes a charge by Id. If no charge with that Id exists, nothing is changed.
        /// </summary>
        internal void CancellaAddebito(Model.Addebiti addebitocorrente)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                // The telefono rows linked to the charge are loaded together with it, so their
                // link can be cleared before the charge is removed.
                var cancitem = (from Taddebiti in BRIRAFEN.addebiti
                                select new { addebiti = Taddebiti, telefono = BRIRAFEN.telefono.Where(z => z.IdAddebito == Taddebiti.Id).ToList() }).FirstOrDefault(z => z.addebiti.Id == addebitocorrente.Id);

                if (cancitem != null)
                {
                    // Annotation rows of the charge are marked for removal here and deleted by one
                    // of the SaveChanges calls below.
                    var riviste = ((from trivilista in BRIRAFEN.addebitiannotazioni
                                    where trivilista.IdAddebiti == cancitem.addebiti.Id
                                    select trivilista).ToList());
                    foreach (var ritrovatoriga in riviste)
                        BRIRAFEN.addebitiannotazioni.Remove(ritrovatoriga);

                    if (cancitem.telefono != null && cancitem.telefono.Count() != 0)
                    {
                        // Only the first linked telefono row has its IdAddebito cleared, and that
                        // change is saved before the charge row is removed.
                        var toup = cancitem.telefono.First();
                        toup.IdAddebito = null;
                        BRIRAFEN.SaveChanges();
                    }

                    BRIRAFEN.addebiti.Remove(cancitem.addebiti);
                    BRIRAFEN.SaveChanges();
                }
            }

        }

        /// <summary>
        /// Sets the charge type on every selected charge, both on the caller's model object and on
        /// the stored row. A model item whose row is not found is still updated in memory, and all
        /// changes are written by one SaveChanges.
        /// </summary>
        internal void CambiaAddebiti(ObservableCollection<Model.Addebiti> listaaddebiti, String tipoaddebito)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                foreach (Model.Addebiti item in listaaddebiti.Where(x => x.Selezione))
                {
                    item.Addebito = tipoaddebito;
                    Libreria.Model.addebiti newitem = BRIRAFEN.addebiti.FirstOrDefault(x => x.Id == item.Id);
                    if (newitem != null)
                        newitem.Addebito = tipoaddebito;
                }
                BRIRAFEN.SaveChanges();
            }
        }


        /// <summary>
        /// Moves the selected charges to the guest idospite by setting IdPrenotazioniComponenti on
        /// the stored rows. The caller's model items are not updated.
        /// </summary>
        internal void PassaAddebiti(ObservableCollection<Model.Addebiti> listaaddebiti, int idospite)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                foreach (Model.Addebiti item in listaaddebiti.Where(x => x.Selezione))
                {
                    Libreria.Model.addebiti newitem = BRIRAFEN.addebiti.FirstOrDefault(x => x.Id == item.Id);
                    if (newitem != null)
                        newitem.IdPrenotazioniComponenti = idospite;
                }
                BRIRAFEN.SaveChanges();
            }
        }



        /// <summary>
        /// Splits each selected charge that does not already belong to idospite: the stored row
        /// keeps half the quantity and a new row with the other half is added for idospite.
        /// Example: a charge with Quantita 4 ends as 2 on the original guest plus a new charge of 2
        /// for idospite.
        /// </summary>
        internal void DividiAddebiti(ObservableCollection<Model.Addebiti> listaaddebiti, int idospite)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                foreach (Model.Addebiti item in listaaddebiti.Where(x => x.Selezione && x.IdPrenotazioniComponenti != idospite))
                {
                    Libreria.Model.addebiti newitem = BRIRAFEN.addebiti.FirstOrDefault(x => x.Id == item.Id);
                    if (newitem != null)
                    {
                        // Halving comes before the copy, so the new row gets the halved quantity
                        // as well.
                        newitem.Quantita = newitem.Quantita / 2;
                        Model.Addebiti copiaaddebito = new Model.Addebiti();
                        // The copy goes through a model object into a new entity, so the tracked
                        // original is not added twice.
                        GestioneDB.CopiaProprieta(newitem, copiaaddebito);
                        copiaaddebito.IdPrenotazioniComponenti = idospite;
                        // Clearing Id makes the added entity an insert with a new key instead of a
                        // second row with the original key.
                        copiaaddebito.Id = 0;
                        Libreria.Model.addebiti newaddebito = new Libreria.Model.addebiti();
                        GestioneDB.CopiaProprieta(copiaaddebito, newaddebito);
                        BRIRAFEN.addebiti.Add(newaddebito);
                    }
                }
                BRIRAFEN.SaveChanges();
            }
        }




        //*****************

        internal ObservableCollection<Model.Tipiincassi> CaricaTipiIncasso()
        {
            // Copies the whole tipiincassi table into model objects; the context is disposed when
            // the method returns.
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                ObservableCollection<Model.Tipiincassi> listatipiincassi = new ObservableCollection<Model.Tipiincassi>();
                foreach (Libreria.Model.tipiincassi row in BRIRAFEN.tipiincassi)
                {
                    Model.Tipiincassi riga = new Model.Tipiincassi();
                    GestioneDB.CopiaProprieta(row, riga);
                    listatipiincassi.Add(riga);
                }

                return listatipiincassi;
            }
        }
        //******************
        internal ObservableCollection<Model.Codiciiva> CaricaCodiciIva()
        {
            // Copies the whole codiciiva table into model objects, in the same way as
            // CaricaTipiIncasso.
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                ObservableCollection<Model.Codiciiva> listacodiciiva = new ObservableCollection<Model.Codiciiva>();
                foreach (Libreria.Model.codiciiva row in BRIRAFEN.codiciiva)
                {
                    Model.Codiciiva riga = new Model.Codiciiva();
                    GestioneDB.CopiaProprieta(row, riga);
                    listacodiciiva.Add(riga);
                }

                return listacodiciiva;
            }
        }


        /// <summary>
        /// Inserts a cash document with its detail, VAT and payment rows, links its charges to it,
        /// and records tourist tax for the given recipients. The caller's cassa receives the
        /// registration time, the user code and the new Id.
        /// </summary>
        internal void AggiornaCassa(Model.Cassa cassa, ObservableCollection<Model.Destinatari> listadestinatari)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {

                Libreria.Model.cassa newtestata = new Libreria.Model.cassa();
                // Set on the model before the copy, so the caller's object and the stored row
                // carry the same values.
                cassa.DataRegistrazione = DateTime.Now;
                cassa.Utente = Libreria.InfoGlobali.CodiceUtente;
                GestioneDB.CopiaProprieta(cassa, newtestata);

                foreach (Model.Cassadettaglio rec in cassa.ListaDettaglio)
                {
                    Libreria.Model.cassadettaglio newrec = new Libreria.Model.cassadettaglio();
                    GestioneDB.CopiaProprieta(rec, newrec);
                    // For detail lines tied to a service the stored description is cleared; the
                    // caller's model keeps its own text.
                    if (rec.IdServizi != null) newrec.Descrizione = null;
                    newtestata.cassadettaglio.Add(newrec);
                }

                foreach (Model.Cassaiva rec in cassa.ListaIva)
                {
                    Libreria.Model.cassaiva newrec = new Libreria.Model.cassaiva();
                    GestioneDB.CopiaProprieta(rec, newrec);
                    newtestata.cassaiva.Add(newrec);
                }

                foreach (Model.Cassaincassi rec in cassa.ListaIncassi)
                {
                    Libreria.Model.cassaincassi newrec = new Libreria.Model.cassaincassi();
                    GestioneDB.CopiaProprieta(rec, newrec);
                    newtestata.cassaincassi.Add(newrec);
                }

                BRIRAFEN.cassa.Add(newtestata);
                // The document is saved first so that it gets bridator generated Id, which the charges
                // and tourist tax rows below refer to.
                GestioneDB.Salvadati(BRIRAFEN);
                // The new Id goes back to the caller and is also used as IdCassa for the tourist
                // tax rows below.
                cassa.Id = newtestata.Id;
                foreach (var addebito in cassa.ListaAddebiti)
                {
                    // A charge whose row is not found is skipped without error.
                    var newaddeb = BRIRAFEN.addebiti.FirstOrDefault(x => x.Id == addebito.Id);
                    if (newaddeb != null) newaddeb.IdCassa = newtestata.Id;
                }
                GestioneDB.Salvadati(BRIRAFEN);

                //*****************Salvataggio Tassa di soggiorno
                if (FunzioniNumeriche.IsNullOrZero(cassa.TassaSoggiorno) == false)
                {
                    // Runs only when the document carries tourist tax. Recipients whose residual
                    // tax is null or zero are skipped, and so are those whose booking component
                    // row is not found. Each remaining one gets its residual added to
                    // TassaSoggiornoEffettuata and a cassatassasoggiorno row pointing at this
                    // document.
                    foreach (var destinatario in listadestinatari)
                        if (FunzioniNumeriche.IsNullOrZero(destinatario.TassaSoggiornoResidua) == false)
                        {
                            Libreria.Model.prenotazionicomponenti newdestinatario = BRIRAFEN.prenotazionicomponenti.FirstOrDefault(x => x.Id == destinatario.Id);
                            if (newdestinatario != null)
                            {
                                newdestinatario.TassaSoggiornoEffettuata = FunzioniNumeriche.AggiungiValore(newdestinatario.TassaSoggiornoEffettuata, destinatario.TassaSoggiornoResidua);
                                Libreria.Model.cassatassasoggiorno newtassa = new Libreria.Model.cassatassasoggiorno();
                                newtassa.IdCassa = cassa.Id;
                                newtassa.IdPrenotazioniComponenti = destinatario.Id;
                                newtassa.Valore = (decimal)destinatario.TassaSoggiornoResidua;
                                BRIRAFEN.cassatassasoggiorno.Add(newtassa);
                            }
                        }
                    GestioneDB.Salvadati(BRIRAFEN);
                }

            }
        }



        /// <summary>
        /// Totals the documents paid by this booking component that have no detail rows.
        /// </summary>
        internal decimal? CaricaNonPagato(Int32 iddestinatario)
        {
            decimal? caddebitidachiudere = null;

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var Qaddebiti = from Tcassa in BRIRAFEN.cassa
                                where Tcassa.IdComponentePagante == iddestinatario && Tcassa.cassadettaglio.Count() == 0
                                select Tcassa;
                // Building the collection runs the query, so the sum is computed in memory.
                // Enumerable.Sum skips null totals and returns 0 when there are no such documents,
                // so the result is never null.
                ObservableCollection<Libreria.Model.cassa> Listaaddebiti = new ObservableCollection<Libreria.Model.cassa>(Qaddebiti);
                caddebitidachiudere = Listaaddebiti.Select(x => x.TotaleDocumento).Sum();
            }

            return caddebitidachiudere;
        }

        internal bool VerificaParcheggio(String camera)
        {
            bool parcheggio = false;

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Both sides are upper-cased, so the room code matches whatever its case.
                Libreria.Model.risorse risorsa = BRIRAFEN.risorse.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper());
                if (risorsa != null)
                {
                    // Returns true only when a resource with that code exists and at least one
                    // ospitiparcheggio row refers to it.
                    Libreria.Model.ospitiparcheggio osp = BRIRAFEN.ospitiparcheggio.FirstOrDefault(x => x.IdRisorsa == risorsa.Id);
                    if (osp != null)
                        parcheggio = true;
                }


            }
            return parcheggio;
        }



        /// <summary>
        /// Returns the first article referenced by a dgristo row through CodiceAddebito, filling
        /// only Id and Descrizione, or null when no row matches. No ordering is applied to pick the
        /// first.
        /// </summary>
        public Addebiti.Model.Servizi CaricaServiziDGRisto()
        {
            Model.Servizi servizio = null;
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var riga = BRIRAFEN.dgristo.Join(
                BRIRAFEN.articoli,
                TDgristo => TDgristo.CodiceAddebito,
                 TArticoli => TArticoli.Id,
                (TDgristo, TArticoli) => TArticoli).FirstOrDefault();


                if (riga != null)
                {
                    servizio = new Model.Servizi();
                    servizio.Id = riga.Id;
                    servizio.Descrizione = riga.Descrizione;
                }
            }
            return servizio;

        }

        /// <summary>
        /// Returns the structure Id of the resource whose code equals camerafiltro, or 0 when none
        /// is found. Unlike VerificaParcheggio, the code is compared without upper-casing.
        /// </summary>
        internal int IdentificaStruttura(string camerafiltro)
        {
            int codice = 0;
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                var riga = BRIRAFEN.risorse.FirstOrDefault(x => x.Codice == camerafiltro);
                if (riga != null)
                    codice = riga.IdStrutturaRicettiva;
            }
            return codice;
        }

        internal void CambiaReparto(int idaddebito, int idreparto)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when the charge is missing, whereas the
                // other update methods here skip missing rows.
                Libreria.Model.addebiti addebitocambiato = BRIRAFEN.addebiti.First(x => x.Id == idaddebito);
                addebitocambiato.IdReparto = idreparto;
                BRIRAFEN.SaveChanges();
            }
        }
    }
}
