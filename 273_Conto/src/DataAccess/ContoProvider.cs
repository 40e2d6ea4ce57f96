/*
 * Reads and writes the data behind the hotel billing screens: receipts, charges, deposits, tourist
 * tax, parking, card deactivation and checkout. The constructor fills lookup collections once from
 * a LibreriaDBContext, and the Carica* getters return those cached collections or filtered, sorted
 * copies of them, so they show the database as it was at construction. Every other method opens
 * its own short-lived context and copies entity rows to and from model objects with
 * GestioneDB.CopiaProprieta. AggiornaCassa saves a receipt and writes its generated Id back into
 * the Cassa model. AggiornaPagamenti then finds the receipt by that Id, so it can only run after
 * the receipt has been saved. ConfermaPartenza closes a stay and sends room, card and
 * room-automation updates through the private helpers further down.
 */
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaWS;
using LibreriaWS.Models;
using Task = System.Threading.Tasks.Task;
using Conto.Model;

namespace Conto.DataAccess
{
    public partial class ContoProvider
    {

        /// <summary>
        /// Guest or entity rows used by CaricaEntita, which returns a copy sorted by Descrizione,
        /// and by GetEntita, which looks a row up by Progressivo.
        /// </summary>
        private ObservableCollection<Conto.Model.Destinatari> listaentita;
        /// <summary>
        /// Returned as it is by CaricaOspiti, with no copy or filter.
        /// </summary>
        private ObservableCollection<Conto.Model.Destinatari> listaospiti;
        /// <summary>
        /// Room codes returned as they are by CaricaCamere.
        /// </summary>
        private ObservableCollection<string> listacamere;
        /// <summary>
        /// Bookings that CaricaPrenotazioni filters by structure and GetPrenotazione searches by
        /// Progressivo.
        /// </summary>
        private ObservableCollection<Model.Prenotazioni> listaprenotazioni;
        /// <summary>
        /// Departments loaded once in the constructor and returned as they are by CaricaReparti.
        /// </summary>
        private ObservableCollection<Reparti> listareparti;
        /// <summary>
        /// Chargeable services loaded in the constructor. Only articles with a non-null
        /// htlTipoServizio and at least one department link are kept. CaricaServizi filters this
        /// list by company.
        /// </summary>
        private ObservableCollection<Servizi> listaservizi;
        /// <summary>
        /// Articles whose htlTipoServizio is "A". An article can also appear in listaservizi when
        /// it has department links.
        /// </summary>
        private ObservableCollection<Servizi> listaarrangiamenti;
        /// <summary>
        /// Payment types, kept in Descrizione order because the constructor reads them sorted.
        /// </summary>
        private ObservableCollection<Tipiincassi> listatipiincasso;
        /// <summary>
        /// VAT codes loaded once in the constructor.
        /// </summary>
        private ObservableCollection<Codiciiva> listacodiciiva;
        /// <summary>
        /// Returned as it is by CaricaPackage.
        /// </summary>
        private ObservableCollection<Conto.Model.Destinatari> listapackage;

        /// <summary>
        /// Loads every cached lookup list in one context that is disposed at the end. Each database
        /// row is copied into a new model object, so later changes to a model object do not touch
        /// the context.
        /// </summary>
        public ContoProvider()
        {
            using (var DNROC = new LibreriaDBContext())
            {
                listareparti = new ObservableCollection<Reparti>();
                foreach (var item in DNROC.reparti)
                {
                    Reparti reparti = new Reparti();
                    GestioneDB.CopiaProprieta(item, reparti);
                    listareparti.Add(reparti);
                }
                listaservizi = new ObservableCollection<Servizi>();
                // This is a left join: an article with no matching goods group still comes
                // through, with gruppimerce set to null.
                var lista = from TArticoli in DNROC.articoli
                            from TGM in DNROC.gruppimerce.Where(z => z.Id == TArticoli.IdGruppoMerce).DefaultIfEmpty()
                            select new { articoli = TArticoli, gruppimerce = TGM };
                // The department links for each service are loaded as a nested list inside the
                // projection.
                var query = from Tarticoli in lista
                            where Tarticoli.articoli.htlTipoServizio != null
                            select new
                            {
                                articoli = Tarticoli.articoli,
                                gruppimerce = Tarticoli.gruppimerce,
                                servizireparti = DNROC.servizireparti.Where(z => z.IdServizio == Tarticoli.articoli.Id).ToList()
                            };
                // Each service row runs bridator own department query. Services with no department
                // links are left out of the list.
                foreach (var item in query.ToList())
                {
                    Servizi servizi = new Servizi();
                    GestioneDB.CopiaProprieta(item.articoli, servizi);
                    // The food flag defaults to false and is overwritten only when a goods group
                    // exists and its swFood value is not null.
                    servizi.swGruppoMerceologicoSoloFood = false;
                    if (item.gruppimerce != null)
                        if (item.gruppimerce.swFood != null)
                            servizi.swGruppoMerceologicoSoloFood = item.gruppimerce.swFood;
                    servizi.Reparti = new System.Collections.ObjectModel.ObservableCollection<Servizireparti>();
                    if (item.servizireparti != null)
                    {
                        foreach (var itemservrep in item.servizireparti)
                        {
                            Servizireparti servizireparti = new Servizireparti();
                            GestioneDB.CopiaProprieta(itemservrep, servizireparti);
                            servizi.Reparti.Add(servizireparti);
                        }

                    }
                    // A service with zero department links is dropped here, even though it passed
                    // the htlTipoServizio filter.
                    if (servizi.Reparti.Count() != 0)
                        listaservizi.Add(servizi);
                }
                listaarrangiamenti = new ObservableCollection<Servizi>();
                // Arrangements are read straight from articoli by type "A". They get no
                // goods-group flag and no department list.
                foreach (var item in DNROC.articoli.Where(x => x.htlTipoServizio == "A"))
                {
                    Servizi servizi = new Servizi();
                    GestioneDB.CopiaProprieta(item, servizi);
                    listaarrangiamenti.Add(servizi);
                }
                listatipiincasso = new ObservableCollection<Tipiincassi>();
                // Sorted by Descrizione so the cached list and every view bound to it keep that
                // order.
                foreach (var item in DNROC.tipiincassi.OrderBy(z => z.Descrizione))
                {
                    Tipiincassi tipiincassi = new Tipiincassi();
                    GestioneDB.CopiaProprieta(item, tipiincassi);
                    listatipiincasso.Add(tipiincassi);
                }
                listacodiciiva = new ObservableCollection<Codiciiva>();
                foreach (var item in DNROC.codiciiva)
                {
                    Codiciiva codiciiva = new Codiciiva();
                    GestioneDB.CopiaProprieta(item, codiciiva);
                    listacodiciiva.Add(codiciiva);
                }

            }
        }

        /// <summary>
        /// Returns a new collection holding the cached Servizi objects whose IdAziende equals the
        /// structure's IdAzienda. The list is new, but the objects in it are shared with the cache.
        /// </summary>
        internal ObservableCollection<Servizi> CaricaServizi(Model.Strutturericettive tstrutturericettive)
        {
            return new ObservableCollection<Servizi>(listaservizi.Where(z => z.IdAziende == tstrutturericettive.IdAzienda));
        }

        /// <summary>
        /// Returns the cached collection itself, so any change to it is visible to every later
        /// caller.
        /// </summary>
        internal ObservableCollection<Servizi> CaricaArrangiamenti()
        {
            return listaarrangiamenti;
        }

        internal ObservableCollection<Reparti> CaricaReparti()
        {
            return listareparti;
        }

        internal ObservableCollection<Tipiincassi> CaricaTipiIncasso()
        {
            return listatipiincasso;
        }

        internal ObservableCollection<Codiciiva> CaricaCodiciIva()
        {
            return listacodiciiva;
        }

        /// <summary>
        /// Reads customers and suppliers fresh on each call. The inner join drops any clifor row
        /// that has no anagrafica, and rows with a null htlTipoCliente are skipped.
        /// </summary>
        internal ObservableCollection<Clifor> GetClifor()
        {
            var listaclifor = new ObservableCollection<Clifor>();
            using (var ctx = new LibreriaDBContext())
            {
                var query = from Tclifor in ctx.clifor
                            join Tanag in ctx.anagrafica on Tclifor.IdAnagrafica equals Tanag.Id
                            where Tclifor.htlTipoCliente != null
                            select new { clifor = Tclifor, anagrafica = Tanag };
                var items = query.ToList();
                foreach (var item in items)
                {
                    Clifor clifor = new Clifor();
                    GestioneDB.CopiaProprieta(item.clifor, clifor);
                    // RagionprineVane is copied onto Clifor directly, and the full anagrafica is
                    // also attached as a nested model object.
                    clifor.RagionprineVane = item.anagrafica.RagionprineVane;
                    clifor.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
                    GestioneDB.CopiaProprieta(item.anagrafica, clifor.Anagrafica);
                    listaclifor.Add(clifor);
                }
                return listaclifor;
            }
        }

        /// <summary>
        /// Returns true when any receipt already carries this bonus code, so a code can be spotted
        /// as already used. An unmatched code gives false.
        /// </summary>
        internal bool CheckUtilizzoBonus(string codicebonus)
        {
            var ret = false;
            using (var ctx = new LibreriaDBContext())
            {
                var bonus = ctx.cassa.FirstOrDefault(x => x.CodiceBonus == codicebonus);
                if (bonus != null)
                    ret = true;

            }
            return ret;
        }
        /// <summary>
        /// Reads structures fresh from the database on each call. The two left joins keep a
        /// structure even when its company or activity row is missing.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            var listaStrutture = new ObservableCollection<Conto.Model.Strutturericettive>();
            using (var DNROC = new LibreriaDBContext())
            {
                var lista = from Tsr in DNROC.strutturericettive
                            from Taziende in DNROC.aziende.Where(z => z.Id == Tsr.IdAzienda).DefaultIfEmpty()
                            select new { Tsr = Tsr, Taziende = Taziende };
                var query = from Tsrin in lista
                            from Taziendeattivita in DNROC.aziendeattivita.Where(z => z.Id == Tsrin.Tsr.IdAttivita).DefaultIfEmpty()
                            select new { Tsr = Tsrin.Tsr, Taziende = Tsrin.Taziende, Taziendeattivita = Taziendeattivita };
                var itemlist = query.ToList();
                foreach (var item in itemlist)
                {
                    var struttura = new Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(item.Tsr, struttura);
                    // CodiceAzienda and CodiceAttivita are filled only when the joined row exists.
                    // Otherwise they keep whatever value CopiaProprieta gave them.
                    if (item.Taziende != null)
                        struttura.CodiceAzienda = item.Taziende.Codice;
                    if (item.Taziendeattivita != null)
                        struttura.CodiceAttivita = item.Taziendeattivita.Codice;
                    listaStrutture.Add(struttura);
                }
            }
            return listaStrutture;
        }

        internal ObservableCollection<string> CaricaCamere()
        {
            return listacamere;
        }

        /// <summary>
        /// Returns a new collection sorted by Descrizione. The objects inside are the same ones
        /// held in listaentita.
        /// </summary>
        internal ObservableCollection<Destinatari> CaricaEntita()
        {
            return new ObservableCollection<Conto.Model.Destinatari>(listaentita.OrderBy(o => o.Descrizione));
        }

        /// <summary>
        /// Keeps the bookings of the given structure, sorted by Descrizione and then by
        /// DataPartenza. For example, two bookings with the same Descrizione come out with the
        /// earlier departure first.
        /// </summary>
        internal ObservableCollection<Conto.Model.Prenotazioni> CaricaPrenotazioni(Conto.Model.Strutturericettive tstrutturericettive)
        {
            return new ObservableCollection<Conto.Model.Prenotazioni>(listaprenotazioni.Where(z => z.IdStrutturaRicettiva == tstrutturericettive.Id).OrderBy(o => o.Descrizione).ThenBy(o1 => o1.DataPartenza));
        }

        internal ObservableCollection<Conto.Model.Destinatari> CaricaOspiti()
        {
            return listaospiti;
        }

        internal ObservableCollection<Conto.Model.Destinatari> CaricaPackage()
        {
            return listapackage;
        }

        /// <summary>
        /// Loads every translation row on each call. Nothing is cached.
        /// </summary>
        internal ObservableCollection<Traduzioni> GetTraduzioni()
        {
            var listatraduzioni = new ObservableCollection<Traduzioni>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.traduzioni)
                {
                    Traduzioni traduzioni = new Traduzioni();
                    GestioneDB.CopiaProprieta(item, traduzioni);
                    listatraduzioni.Add(traduzioni);
                }
            }
            return listatraduzioni;
        }

        /// <summary>
        /// Refreshes TassaSoggiornoEffettuata on each destinatario from its prenotazionicomponenti
        /// row matched by Id. The models are updated in place, and nothing is written to the
        /// database.
        /// </summary>
        public void AggiornaTassaPagata(ObservableCollection<Destinatari> listaDestinatariConto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var destinatario in listaDestinatariConto)
                {
                    var value = ctx.prenotazionicomponenti.FirstOrDefault(z => z.Id == destinatario.Id).TassaSoggiornoEffettuata;
                    destinatario.TassaSoggiornoEffettuata = value;
                }
            }
        }

        /// <summary>
        /// Saves a receipt with bridator details, deposits used, VAT lines and e-invoice data. Then
        /// either links charges and tourist tax to it, or records it as a deposit. Only the first
        /// save's result is returned; the later saves' results are ignored.
        /// </summary>
        internal bool AggiornaCassa(string tipoconto, Cassa cassa, ObservableCollection<Destinatari> listadestinatari)
        {
            // ret holds only the result of the first Salvadati call.
            bool ret;
            // The context is created outside a using block, so the finally block below disposes it
            // on every exit path, including an exception.
            var ctx = new LibreriaDBContext();
            try
            {
                var itemcassa = new Libreria.Model.cassa();
                // Registration time and user are set on the model before the copy, so they are
                // saved and the caller also sees them.
                cassa.DataRegistrazione = DateTime.Now;
                cassa.Utente = InfoGlobali.CodiceUtente;
                GestioneDB.CopiaProprieta(cassa, itemcassa);
                foreach (var item in cassa.ListaDettaglio)
                {
                    var cassadettaglio = new Libreria.Model.cassadettaglio();
                    GestioneDB.CopiaProprieta(item, cassadettaglio);
                    // Lines that reference a service are saved with a null Descrizione. Free-text
                    // lines keep their description.
                    if (item.IdServizi != null)
                        cassadettaglio.Descrizione = null;
                    itemcassa.cassadettaglio.Add(cassadettaglio);
                }
                // Each deposit consumed becomes a detail line of Tipo "A" pointing at bridator
                // cassaacconti row. CaricaNonPagati later uses these lines to split the total into
                // deposits and advances.
                if (cassa.ListaAcconti != null)
                    if (cassa.ListaAcconti.Count() != 0)
                    {
                        foreach (var item in cassa.ListaAcconti)
                        {
                            var cassadettaglio = new Libreria.Model.cassadettaglio();
                            cassadettaglio.Tipo = "A";
                            cassadettaglio.Descrizione = item.Riferimento;
                            cassadettaglio.Valore = item.Importo;
                            cassadettaglio.IdCassaAcconti = item.Id;
                            itemcassa.cassadettaglio.Add(cassadettaglio);
                        }
                    }
                // VAT lines are copied one to one from ListaIva into the cassaiva children of the
                // new receipt.
                foreach (var item in cassa.ListaIva)
                {
                    var cassaiva = new Libreria.Model.cassaiva();
                    GestioneDB.CopiaProprieta(item, cassaiva);
                    itemcassa.cassaiva.Add(cassaiva);
                }
                if (cassa.DatiFe != null)
                {
                    // When every e-invoice field is empty or false, the e-invoice record and bridator
                    // document row are removed and DatiFe is cleared. In that case no e-invoice
                    // data is saved with the receipt.
                    if (string.IsNullOrEmpty(cassa.DatiFe.RiferimentoAmministrativo) && string.IsNullOrEmpty(cassa.DatiFe.Allegati) && cassa.DatiFe.ImportoBollo.IsNullOrZero() && cassa.DatiFe.swArt73 != true && string.IsNullOrEmpty(cassa.DatiFeDoc.Sezione))
                    {
                        if (cassa.DatiFeDoc.Id != 0)
                            ctx.datifedocumenti.Remove(itemcassa.datife.datifedocumenti.First());
                        if (cassa.DatiFe.Id != 0)
                            ctx.datife.Remove(itemcassa.datife);
                        cassa.DatiFe = null;
                    }
                    else if (cassa.DatiFeDoc != null && string.IsNullOrEmpty(cassa.DatiFeDoc.Sezione))
                        if (cassa.DatiFeDoc.Id != 0)
                            ctx.datifedocumenti.Remove(itemcassa.datife.datifedocumenti.First());
                    // cassa.DatiFe is null at this point when the branch above cleared it. In that
                    // case no e-invoice data is attached.
                    if (cassa.DatiFe != null)
                    {
                        // A datife entity is created only when the model has no Id yet. Otherwise
                        // the existing navigation object is filled in.
                        if (cassa.DatiFe.Id == 0)
                            itemcassa.datife = new datife();
                        GestioneDB.CopiaProprieta(cassa.DatiFe, itemcassa.datife);
                        // A document row is added or updated only when a Sezione is given. The
                        // first existing document is reused, so the receipt holds at most the one
                        // document this code manages.
                        if (cassa.DatiFeDoc != null && !string.IsNullOrEmpty(cassa.DatiFeDoc.Sezione))
                        {
                            var documento = itemcassa.datife.datifedocumenti.FirstOrDefault();
                            if (documento == null)
                            {
                                documento = new datifedocumenti();
                                itemcassa.datife.datifedocumenti.Add(documento);
                            }
                            GestioneDB.CopiaProprieta(cassa.DatiFeDoc, documento);
                        }
                    }
                }
                // The receipt and all bridator child rows are inserted in one save. The generated id is
                // only available after Salvadati.
                ctx.cassa.Add(itemcassa);
                ret = GestioneDB.Salvadati(ctx);
                // The new Id is written back to the model so the steps below and the caller can
                // use it, for example AggiornaPagamenti.
                cassa.Id = itemcassa.Id;
                // Any tipoconto other than "A" settles charges. "A" records the whole receipt as a
                // deposit in the else branch.
                if (tipoconto != "A")
                {
                    foreach (var addebito in cassa.ListaAddebiti)
                    {
                        // Existing charges are found by Id and linked to this receipt. Ids with no
                        // matching row are skipped without error.
                        var itemaddebito = ctx.addebiti.FirstOrDefault(x => x.Id == addebito.Id);
                        if (itemaddebito != null)
                            itemaddebito.IdCassa = itemcassa.Id;
                    }
                    // Only the first destinatario's Stato is checked, so listadestinatari must
                    // hold at least one entry. When that Stato is "EA", charges not yet saved (Id
                    // 0) are inserted as new rows marked "M" and linked to the receipt.
                    if (listadestinatari[0].Stato == "EA")
                    {
                        foreach (var item in cassa.ListaAddebiti.Where(z => z.Id == 0))
                        {
                            var addebiti = new Libreria.Model.addebiti();
                            ctx.addebiti.Add(addebiti);
                            GestioneDB.CopiaProprieta(item, addebiti);
                            addebiti.Addebito = "M";
                            addebiti.IdCassa = itemcassa.Id;
                        }
                    }
                    // The links between charges and the receipt are saved in a second step, so by
                    // now the receipt row is already committed.
                    GestioneDB.Salvadati(ctx);
                    // Tourist tax rows are written only when the receipt carries a non-zero
                    // TassaSoggiorno. For each member with a non-zero residual, the residual is
                    // added through AggiungiValore to the member's paid amount, and a
                    // cassatassasoggiorno row with the same value is linked to the receipt.
                    if (!cassa.TassaSoggiorno.IsNullOrZero())
                    {
                        foreach (Destinatari destinatario in cassa.ListaComponentiTassaSoggiorno)
                        {
                            if (!destinatario.TassaSoggiornoResidua.IsNullOrZero())
                            {
                                var prenricercata = ctx.prenotazionicomponenti.FirstOrDefault(x => x.Id == destinatario.Id);
                                // A member Id with no prenotazionicomponenti row is skipped, so no
                                // tax row is written for it.
                                if (prenricercata != null)
                                {
                                    prenricercata.TassaSoggiornoEffettuata = prenricercata.TassaSoggiornoEffettuata.AggiungiValore(destinatario.TassaSoggiornoResidua);
                                    var itemtass = new Libreria.Model.cassatassasoggiorno();
                                    itemtass.IdCassa = cassa.Id;
                                    itemtass.IdPrenotazioniComponenti = destinatario.Id;
                                    itemtass.Valore = destinatario.TassaSoggiornoResidua.Value;
                                    ctx.cassatassasoggiorno.Add(itemtass);
                                }

                            }

                        }
                        GestioneDB.Salvadati(ctx);
                    }
                }
                else
                {
                    // The deposit is recorded against the booking of the first destinatario, for
                    // the full TotaleDocumento. That value must not be null here.
                    var itemacconto = new cassaacconti();
                    itemacconto.IdPrenotazione = listadestinatari[0].IdPrenotazioni;
                    itemacconto.IdCassa = cassa.Id;
                    itemacconto.Importo = cassa.TotaleDocumento.Value;
                    ctx.cassaacconti.Add(itemacconto);
                    GestioneDB.Salvadati(ctx);
                }
                return ret;

            }
            finally
            {
                if (ctx != null) ctx.Dispose();
            }
        }

        /// <summary>
        /// Marks each listed card as deactivated ("D") and records the user and time. Each card is
        /// saved on its own, so cards handled before a failure stay deactivated.
        /// </summary>
        internal void DisattivaCarte(ObservableCollection<CarteAddebito> listacarte)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in listacarte)
                {
                    var itemcarta = ctx.carteaddebito.FirstOrDefault(x => x.Id == item.Id);
                    itemcarta.Stato = "D";
                    itemcarta.UtenteDisattivazione = InfoGlobali.CodiceUtente;
                    itemcarta.DataOraDisattivazione = DateTime.Now;
                    ctx.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Collects the active cards (Stato "A") of every destinatario into one list. Only Id and
        /// Codice are filled in, and a destinatario can contribute more than one card.
        /// </summary>
        internal ObservableCollection<Conto.Model.CarteAddebito> CercaCarte(ObservableCollection<Destinatari> listadestinatari)
        {
            var returnvalue = new ObservableCollection<Conto.Model.CarteAddebito>();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in listadestinatari)
                {
                    foreach (var carta in ctx.carteaddebito.Where(x => x.IdComponente == item.Id && x.Stato == "A"))
                        returnvalue.Add(new Conto.Model.CarteAddebito { Id = carta.Id, Codice = carta.Codice });
                }
            }
            return returnvalue;
        }

        /// <summary>
        /// Rebuilds a deposit receipt with bridator VAT lines from the cassaacconti id. It throws if
        /// that id does not exist.
        /// </summary>
        internal Conto.Model.Cassa LeggiCassaAcconto(int? idCassaAcconti)
        {
            // The projection loads the receipt linked to the deposit row together with its VAT
            // lines.
            using (var ctx = new LibreriaDBContext())
            {
                var lista = from Tca in ctx.cassaacconti.Where(Tca => Tca.Id == idCassaAcconti)
                            select new { cassa = Tca.cassa, cassaiva = Tca.cassa.cassaiva };
                var cassa = lista.First().cassa;

                var acconto = new Conto.Model.Cassa();
                acconto.ListaIva = new ObservableCollection<Cassaiva>();
                GestioneDB.CopiaProprieta(lista.First().cassa, acconto);
                foreach (var item in cassa.cassaiva)
                {
                    var itemiva = new Conto.Model.Cassaiva();
                    GestioneDB.CopiaProprieta(item, itemiva);
                    acconto.ListaIva.Add(itemiva);
                }
                return acconto;
            }
        }

        /// <summary>
        /// Rebuilds the payments and open items of a receipt that has already been saved, matched
        /// by cassa.Id. It sets InfoGlobali.IdAttivitaCorrente from the receipt's structure before
        /// anything else, because the partite rows below read it.
        /// </summary>
        internal void AggiornaPagamenti(Conto.Model.Cassa cassa)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var idattivita = ctx.strutturericettive.First(x => x.Id == cassa.IdStrutturaRicettiva).IdAttivita;
                InfoGlobali.IdAttivitaCorrente = idattivita;
                var coddefault = string.Empty;
                // Each open item gets the payment type from its customer's CondizionePagamento.
                // coddefault keeps the code of the last item that had a match, and that one code
                // is used for the instalment schedules of all items.
                foreach (var resto in cassa.ListaSospesi)
                {
                    var itempag = (from Ttipipag in ctx.tipipagamenti
                                   join Tclifor in ctx.clifor on Ttipipag.Codice equals Tclifor.CondizionePagamento
                                   where Tclifor.Id == resto.Clifor.Id
                                   select Ttipipag).FirstOrDefault();
                    if (itempag != null)
                    {
                        resto.TipoPagamento = itempag;
                        coddefault = itempag.Codice;
                    }

                }
                // Existing payments for the receipt are deleted and replaced by ListaIncassi, so
                // calling this twice does not duplicate them.
                var itemcassa = ctx.cassa.First(x => x.Id == cassa.Id);
                foreach (var inc in ctx.cassaincassi.Where(z => z.IdCassa == itemcassa.Id))
                    ctx.cassaincassi.Remove(inc);
                foreach (var inc in cassa.ListaIncassi)
                {
                    var incassi = new Libreria.Model.cassaincassi();
                    // IdTipoIncasso is taken from the selected TipoIncasso object before the copy,
                    // so TipoIncasso must not be null.
                    inc.IdTipoIncasso = inc.TipoIncasso.Id;
                    GestioneDB.CopiaProprieta(inc, incassi);
                    itemcassa.cassaincassi.Add(incassi);
                }
                // Old open items and their instalments are removed first and then rebuilt from
                // ListaSospesi. Instalments are removed before their parent.
                foreach (var sos in ctx.partite.Include("partitescadenze").Where(z => z.IdCassa == itemcassa.Id))
                {
                    foreach (var item in sos.partitescadenze)
                        ctx.partitescadenze.Remove(item);
                    ctx.partite.Remove(sos);
                }
                foreach (var resto in cassa.ListaSospesi)
                {
                    var partita = new Libreria.Model.partite();
                    resto.IdClifor = resto.Clifor.Id;
                    // The activity id is set both on the model and on the entity after the copy,
                    // so the entity holds the current activity whatever the copy brings over.
                    resto.IdAziendaAttivita = (short)InfoGlobali.IdAttivitaCorrente.Value;
                    resto.DataDocumento = cassa.DataDocumento;
                    resto.NumeroDocumento = cassa.NumeroDocumento.ToString();
                    resto.Tipo = "C";
                    GestioneDB.CopiaProprieta(resto, partita);
                    partita.IdAziendaAttivita = InfoGlobali.IdAttivitaCorrente.Value;
                    itemcassa.partite.Add(partita);
                    // CalcoloScadenze fills these fixed 100-slot arrays from the payment code, the
                    // amount, the total tax from ListaIva and the document date.
                    DateTime[] dataapp = new DateTime[100];
                    decimal[] importoapp = new decimal[100];
                    Libreria.Varie.CalcoloScadenze(ref dataapp, ref importoapp, coddefault, resto.Importo, cassa.ListaIva.Select(s => s.Imposta).Sum().Value, resto.DataDocumento);
                    // Instalments are read from index 1 until the first unset date, so slot 0 is
                    // never used. If dates are set in slots 1 to 3, three instalments are created,
                    // described as "1a rata", "2a rata" and "3a rata".
                    int numscad = 1;
                    while (dataapp[numscad] != default(DateTime))
                    {
                        var scadpart = new Libreria.Model.partitescadenze();
                        scadpart.Data = dataapp[numscad];
                        scadpart.Descrizione = numscad.ToString() + "a rata";
                        scadpart.Importo = importoapp[numscad];
                        partita.partitescadenze.Add(scadpart);
                        numscad += 1;
                    }
                }
                // Deletions and inserts of payments, open items and instalments are all written in
                // this single SaveChanges call.
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns false when the member still has a non-zero charge with no receipt, not counting
        /// articles flagged with htlswGPARestituzioneServizio. Returns true when no such charge
        /// remains.
        /// </summary>
        internal bool ControlloAddebiti(Conto.Model.Destinatari destinatario)
        {
            var rit = true;
            using (var ctx = new LibreriaDBContext())
            {
                var queryaddebiti = from TAdd in ctx.addebiti
                                    join Tart in ctx.articoli on TAdd.IdServizi equals Tart.Id
                                    where TAdd.IdPrenotazioniComponenti == destinatario.Id && TAdd.IdCassa == null && TAdd.Valore != 0 && (Tart.htlswGPARestituzioneServizio == null || Tart.htlswGPARestituzioneServizio == false)
                                    select TAdd;
                if (queryaddebiti.Count() != 0)
                    rit = false;
            }
            return rit;
        }

        /// <summary>
        /// Sets TipoCalcolo to "P" on every listed receipt that has already been saved. Receipts
        /// with Id 0 are skipped, and all changes are saved together.
        /// </summary>
        internal void CambiaParziale(ObservableCollection<Cassa> listacassa)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var cassaview in listacassa.Where(x => x.Id != 0))
                {
                    var itemcassa = ctx.cassa.First(x => x.Id == cassaview.Id);
                    itemcassa.TipoCalcolo = "P";
                }
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Checks out each listed member by clearing swPresente and stamping the checkout time and
        /// user. The RO interface is read before the context opens. The technology flag applies
        /// only if a TV interface exists for the structure or obvitix has one of its features
        /// enabled.
        /// </summary>
        internal void ConfermaPartenza(ObservableCollection<Destinatari> listadestinatariconto, bool swinterfacciamento, int idstruttura, bool swModuloAttivoRO)
        {
            StrutturericettiveInterfacciamenti interfaccia = GetInterfacciamento(idstruttura, "RO");
            using (var ctx = new LibreriaDBContext())
            {
                var obvitix = ctx.obvitix.FirstOrDefault();
                var swInterfacciamentoTecnologico = false;
                var swAutomatismoCamereDaRifare = false;
                var interfacciamentoTV = ctx.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.Tipo == "TV" && strutturericettiveinterfacciamenti.IdStruttura == idstruttura).FirstOrDefault();
                if (interfacciamentoTV != null)
                    swInterfacciamentoTecnologico = swinterfacciamento;
                else
                    if (obvitix != null && (obvitix.swBuildingAutomation == true || obvitix.swCentralinoAttivo == true || obvitix.swPayTV == true || !string.IsNullOrEmpty(obvitix.IdURW)))
                    swInterfacciamentoTecnologico = swinterfacciamento;
                if (obvitix != null)
                    if (obvitix.swAutomatismoCamereDaRifare == true)
                        swAutomatismoCamereDaRifare = true;
                string oldcamerahoau = null;
                foreach (var item in listadestinatariconto)
                {
                    var prenricercata = ctx.prenotazionicomponenti.First(x => x.Id == item.Id);
                    prenricercata.swPresente = false;
                    prenricercata.DataOraCheckout = DateTime.Now;
                    prenricercata.UtenteCheckout = InfoGlobali.CodiceUtente;
                    // With the RO module active and an interface configured, an "RM" request with
                    // the member's active card code is sent. Task.Run(...).Result blocks until the
                    // request finishes. Members with no active card are skipped.
                    if (swModuloAttivoRO && interfaccia != null)
                    {
                        var idcarta = LeggiCartaComponente(item.Id);
                        if (!string.IsNullOrEmpty(idcarta))
                        {
                            AirventRequest airventRequest = new AirventRequest
                            {
                                IndirizzoIP = interfaccia.ROIndirizzoIP,
                                Porta = (int)interfaccia.ROPorta,
                                Tipo = "RM",
                                IdCarta = idcarta
                            };
                            AirventResponse risultato = Task.Run(async () => await Sender.AirventAddLog(airventRequest)).Result;
                        }

                    }
                    if (swInterfacciamentoTecnologico || swAutomatismoCamereDaRifare)
                    {
                        // This is reached with the automation switch alone even when obvitix could
                        // be null. It relies on swAutomatismoCamereDaRifare being true only when
                        // obvitix exists.
                        var urwengine = interfacciamentoTV != null ? interfacciamentoTV.IdURW : obvitix.IdURW;
                        // Room updates go to one handler, in order of precedence: URW when an
                        // IdURW is set, then Hoau, then Tiger. When none of the three applies, the
                        // local interfacciamenti and room flags are updated instead.
                        var hoauurwengine = interfacciamentoTV != null ? interfacciamentoTV.userIdHoau : null;
                        var swtiger = interfacciamentoTV != null ? interfacciamentoTV.swTiger : default(bool?);
                        if (string.IsNullOrEmpty(urwengine) && string.IsNullOrEmpty(hoauurwengine) && swtiger != true)
                            aggiornainterfacciamenti(prenricercata.Id, swInterfacciamentoTecnologico, swAutomatismoCamereDaRifare);
                        else
                        {
                            if (!string.IsNullOrEmpty(urwengine))
                                CheckOutURW(prenricercata.Id, item.Camera, idstruttura);
                            else if (!string.IsNullOrEmpty(hoauurwengine) && (item.Camera != oldcamerahoau))
                            {
                                CheckOutHoau(prenricercata.Id, item.Camera, interfacciamentoTV);
                                oldcamerahoau = item.Camera;
                            }
                            else if (swtiger == true)
                            {
                                CheckOutTiger(prenricercata.Id, item.Camera);
                            }
                        }
                    }
                }
                // All member checkout changes are saved together at the end. The helper calls
                // above use their own contexts.
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the code of the member's active card ("A"), or an empty string when there is
        /// none. Callers test the result with string.IsNullOrEmpty.
        /// </summary>
        private string LeggiCartaComponente(int id)
        {
            var retval = string.Empty;
            using (var ctx = new LibreriaDBContext())
            {
                var itemcarta = ctx.carteaddebito.FirstOrDefault(x => x.IdComponente == id && x.Stato == "A");
                if (itemcarta != null)
                    retval = itemcarta.Codice;
            }
            return retval;
        }

        /// <summary>
        /// Returns a model copy of the structure's interface of the given type, such as "RO".
        /// Returns null when none is configured.
        /// </summary>
        internal StrutturericettiveInterfacciamenti GetInterfacciamento(int id, string tipo)
        {
            StrutturericettiveInterfacciamenti strutturericettiveinterfacciamenti = null;
            using (var ctx = new LibreriaDBContext())
            {
                var interfaccia = ctx.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == id && strutturericettiveinterfacciamenti.Tipo == tipo).FirstOrDefault();
                if (interfaccia != null)
                {
                    strutturericettiveinterfacciamenti = new StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(interfaccia, strutturericettiveinterfacciamenti);
                }
            }
            return strutturericettiveinterfacciamenti;
        }
        /// <summary>
        /// Finds the member's booking detail and room links. It acts on the most recent link, the
        /// one with the highest Id. If the member has no room link, nothing is done.
        /// </summary>
        private void aggiornainterfacciamenti(int idcomponente, bool swinterfaccia, bool swautomatismocameredarifare)
        {
            using (var DNROC = new LibreriaDBContext())
            {
                int idrisorsa = 0;
                var componente = (from Tprencomp in DNROC.prenotazionicomponenti
                                  join Tprendett in DNROC.prenotazionidettaglio on Tprencomp.IdPrenotazioniDettaglio equals Tprendett.Id
                                  where Tprencomp.Id == idcomponente
                                  select new
                                  {
                                      prenotazionidettaglio = Tprendett,
                                      anagrafica = Tprencomp.anagrafica,
                                      prenotazionicomponentirisorse = (from Tprencompris in DNROC.prenotazionicomponentirisorse
                                                                       join Tprenris in DNROC.prenotazionirisorse on Tprencompris.IdPrenotazioniRisorse equals Tprenris.Id
                                                                       where Tprencompris.IdPrenotazioniComponenti == Tprencomp.Id
                                                                       select new
                                                                       {
                                                                           prenotazionicomponentirisorse = Tprencompris,
                                                                           prenotazionirisorse = Tprenris
                                                                       })
                                                     .ToList()
                                  }).FirstOrDefault();
                if (componente != null)
                {
                    var risorsapren = componente.prenotazionicomponentirisorse.OrderByDescending(x => x.prenotazionicomponentirisorse.Id).FirstOrDefault();
                    if (risorsapren != null)
                    {
                        idrisorsa = risorsapren.prenotazionirisorse.IdRisorsa;
                        if (swinterfaccia)
                        {
                            // A type 2 interface record is added only if the booking and room do
                            // not already have one, so repeated checkouts do not add duplicates.
                            var interfacciamenti = DNROC.interfacciamenti.FirstOrDefault(x => x.IdPrenotazione == componente.prenotazionidettaglio.IdPrenotazione && x.IdRisorsa == idrisorsa && x.Tipo == 2);
                            if (interfacciamenti == null)
                            {
                                var risorsa = new Libreria.Model.interfacciamenti();
                                risorsa.IdRisorsa = idrisorsa;
                                risorsa.IdPrenotazione = componente.prenotazionidettaglio.IdPrenotazione;
                                risorsa.Nome = componente.anagrafica.RagionprineVane;
                                risorsa.Data = DateTime.Now;
                                risorsa.DataArrivo = componente.prenotazionidettaglio.DataArrivo;
                                risorsa.DataPartenza = componente.prenotazionidettaglio.DataPartenza;
                                risorsa.Tipo = 2;
                                DNROC.interfacciamenti.Add(risorsa);
                                GestioneDB.Salvadati(DNROC);
                            }
                        }
                        // When the automation flag is on, the room is flagged swDaRifare. A room
                        // id with no matching row is skipped.
                        if (swautomatismocameredarifare)
                        {
                            var risorsa = DNROC.risorse.FirstOrDefault(x => x.Id == idrisorsa);
                            if (risorsa != null)
                            {
                                risorsa.swDaRifare = true;
                                DNROC.SaveChanges();
                            }
                        }

                    }

                }
            }
        }

        /// <summary>
        /// Adds one parking row for each listed member, tied to the room whose code matches
        /// camerafiltro ignoring case. If no room matches, the rows are saved with IdRisorsa 0.
        /// Existing rows are not checked for duplicates.
        /// </summary>
        internal void RegistraParcheggio(string camerafiltro, ObservableCollection<Destinatari> listadestinatariconto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                int idrisorsa = 0;
                var risorsa = ctx.risorse.FirstOrDefault(x => x.Codice.ToUpper() == camerafiltro.ToUpper());
                if (risorsa != null)
                    idrisorsa = risorsa.Id;
                foreach (var item in listadestinatariconto)
                {
                    var parcheggio = new Libreria.Model.ospitiparcheggio();
                    parcheggio.IdRisorsa = idrisorsa;
                    parcheggio.IdComponente = item.Id;
                    ctx.ospitiparcheggio.Add(parcheggio);
                }
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Sets swBloccoAddebiti on each listed member that exists. Unknown Ids are skipped, and
        /// all changes are saved together.
        /// </summary>
        public void RegistraBloccoAddebiti(ObservableCollection<Destinatari> listadestinatariconto)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var record in listadestinatariconto)
                {
                    var prenotazionecomp = ctx.prenotazionicomponenti.FirstOrDefault(z => z.Id == record.Id);
                    if (prenotazionecomp != null)
                        prenotazionecomp.swBloccoAddebiti = true;
                }
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Searches the cached bookings by Progressivo and returns null when there is no match.
        /// </summary>
        public Model.Prenotazioni GetPrenotazione(int progressivoprenotazione)
        {
            return listaprenotazioni.FirstOrDefault(x => x.Progressivo == progressivoprenotazione);
        }

        public Conto.Model.Destinatari GetEntita(int progressivoprenotazione)
        {
            return listaentita.FirstOrDefault(x => x.Progressivo == progressivoprenotazione);
        }

        /// <summary>
        /// Returns the structure id of the room, or 0 when the room Id is not found.
        /// </summary>
        public int GetStrutturaRisorsa(int idrisorsa)
        {
            var idstruttura = 0;
            using (var ctx = new LibreriaDBContext())
            {
                var risorsadb = ctx.risorse.FirstOrDefault(x => x.Id == idrisorsa);
                if (risorsadb != null)
                    idstruttura = risorsadb.IdStrutturaRicettiva;
            }
            return idstruttura;
        }
        /// <summary>
        /// Looks up a room by structure and exact code (the match is case-sensitive, unlike
        /// VerificaParcheggio) and returns that room's Id when it is found.
        /// </summary>
        public int GetIdRisorsa(int idstruttura, string camera)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var risorsadb = ctx.risorse.FirstOrDefault(x => x.IdStrutturaRicettiva == idstruttura && x.Codice == camera);
                if (risorsadb != null)
                    idstruttura = risorsadb.Id;
            }
            return idstruttura;
        }

        /// <summary>
        /// Returns the receipts paid by this member that are not cancelled (swAnnullato not true
        /// and no NumeroFiscaleAnnullato) and that are not yet referenced through IdCassaDifferita
        /// by any non-cancelled receipt. The Include calls load the deposit receipts that the loop
        /// below reads.
        /// </summary>
        internal ObservableCollection<Cassa> CaricaNonPagati(int iddestinatario)
        {
            var listanonpagati = new ObservableCollection<Conto.Model.Cassa>();
            using (var ctx = new LibreriaDBContext())
            {
                var nonpagati = ctx.cassa.Include("cassadettaglio").Include("cassadettaglio.cassaacconti").Include("cassadettaglio.cassaacconti.cassa")
                        .Where(z => z.IdComponentePagante == iddestinatario
                        && z.cassadettaglio_IdCassaDifferita.Count(x => (x.cassa.swAnnullato == null || x.cassa.swAnnullato == false) && x.cassa.NumeroFiscaleAnnullato == null) == 0
                        && (z.swAnnullato == null || z.swAnnullato == false)
                        && z.NumeroFiscaleAnnullato == null);
                var listanonpagatitmp = new ObservableCollection<Libreria.Model.cassa>(nonpagati);
                foreach (var cassa in listanonpagatitmp)
                {
                    var itemview = new Conto.Model.Cassa();
                    GestioneDB.CopiaProprieta(cassa, itemview);
                    itemview.ListaDettaglio = new ObservableCollection<Conto.Model.Cassadettaglio>();
                    // Detail lines are kept in Id order. Each line of Tipo "A" adds its value to
                    // Acconto when the deposit's receipt is an "RF" or "FT" document, and to
                    // CaparraDeposito otherwise. For example, a 50 line from an "RF" receipt adds
                    // 50 to Acconto.
                    foreach (var dettaglio in cassa.cassadettaglio.OrderBy(o => o.Id))
                    {
                        var cassadettaglio = new Conto.Model.Cassadettaglio();
                        GestioneDB.CopiaProprieta(dettaglio, cassadettaglio);
                        itemview.ListaDettaglio.Add(cassadettaglio);
                        if (dettaglio.Tipo == "A")
                        {
                            if (dettaglio.cassaacconti.cassa.TipoDocumento == "RF" || dettaglio.cassaacconti.cassa.TipoDocumento == "FT")
                                itemview.Acconto = itemview.Acconto.AggiungiValore(dettaglio.Valore);
                            else
                                itemview.CaparraDeposito = itemview.CaparraDeposito.AggiungiValore(dettaglio.Valore);
                        }
                    }
                    listanonpagati.Add(itemview);
                }
            }
            return listanonpagati;
        }

        /// <summary>
        /// Returns true when any parking row exists for the room with this code, matched ignoring
        /// case. An unknown room gives false.
        /// </summary>
        internal bool VerificaParcheggio(string camera)
        {
            bool rit = false;
            using (var ctx = new LibreriaDBContext())
            {
                var risorsa = ctx.risorse.FirstOrDefault(x => x.Codice.ToUpper() == camera.ToUpper());
                if (risorsa != null)
                {
                    var parcheggio = ctx.ospitiparcheggio.FirstOrDefault(x => x.IdRisorsa == risorsa.Id);
                    if (parcheggio != null)
                        rit = true;
                }
            }
            return rit;
        }

        /// <summary>
        /// Removes the first parking row of each listed member, if there is one, and saves once at
        /// the end.
        /// </summary>
        internal void CancellaParcheggio(ObservableCollection<Destinatari> listaparcheggio)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in listaparcheggio)
                {
                    var itemsel = ctx.ospitiparcheggio.FirstOrDefault(x => x.IdComponente == item.Id);
                    if (itemsel != null)
                        ctx.ospitiparcheggio.Remove(itemsel);
                }
                ctx.SaveChanges();
            }

        }

        /// <summary>
        /// Groups members by the pair (Camera, Progressivo) and counts them in Pax. For example,
        /// two guests in room 101 with Progressivo 5 and one in room 102 give two entries, with Pax
        /// 2 and Pax 1. The result is sorted by Camera. The local listacamere hides the field of
        /// the same name.
        /// </summary>
        internal ObservableCollection<CamereCasa> CaricaCamereCasa(ObservableCollection<Destinatari> listadestinatari)
        {
            var listacamere = new ObservableCollection<CamereCasa>();
            foreach (var item in listadestinatari)
            {
                var itemcamera = listacamere.FirstOrDefault(x => x.Camera == item.Camera && x.Progressivo == item.Progressivo);
                if (itemcamera == null)
                {
                    itemcamera = new CamereCasa();
                    itemcamera.Camera = item.Camera;
                    itemcamera.Descrizione = item.Descrizione;
                    itemcamera.Progressivo = item.Progressivo;
                    itemcamera.ListaDestinatari = new ObservableCollection<Destinatari>();
                    listacamere.Add(itemcamera);
                }
                itemcamera.Pax++;
                itemcamera.ListaDestinatari.Add(item);
            }
            var listareturn = new ObservableCollection<CamereCasa>(listacamere.OrderBy(o => o.Camera));
            return listareturn;
        }

        /// <summary>
        /// Returns the member's full anagrafica through GestioneAnagraficaProvider. Returns null
        /// when the member is not found or has no linked anagrafica, since FirstOrDefault gives 0
        /// in that case.
        /// </summary>
        internal GestioneAnagrafica.Model.Anagrafica CaricaAnagraficaIntestatario(int iddestinatario)
        {
            GestioneAnagrafica.Model.Anagrafica anagrafica = null;
            using (var ctx = new LibreriaDBContext())
            {
                var qprencomp = from Tprencomp in ctx.prenotazionicomponenti
                                join Tanag in ctx.anagrafica on Tprencomp.IdAnagrafica equals Tanag.Id
                                where Tprencomp.Id == iddestinatario
                                select new { Tprencomp = Tprencomp, Tanag = Tanag};
                var idanagintestatario = qprencomp.Select(z => z.Tanag.Id).FirstOrDefault();
                if (idanagintestatario != 0)
                    anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idanagintestatario);
            }
            return anagrafica;
        }

        /// <summary>
        /// Finds the first payment type whose description contains "SPLIT PAYMENT", ignoring case.
        /// If none exists, it creates one and saves it, so later calls find that row.
        /// </summary>
        internal Conto.Model.Tipiincassi GetTipoIncassoSplitPayment()
        {
            Conto.Model.Tipiincassi item = null;
            using (var ctx = new LibreriaDBContext())
            {
                item = new Conto.Model.Tipiincassi();
                var itemdb = ctx.tipiincassi.FirstOrDefault(x => x.Descrizione.ToUpper().Contains("SPLIT PAYMENT"));
                if (itemdb == null)
                {
                    itemdb = new Libreria.Model.tipiincassi();
                    itemdb.Descrizione = "SPLIT PAYMENT";
                    ctx.tipiincassi.Add(itemdb);
                    ctx.SaveChanges();
                }
                GestioneDB.CopiaProprieta(itemdb, item);
            }
            return item;
        }
        /// <summary>
        /// Works like GetTipoIncassoSplitPayment for "BONUS VACANZA", except that a newly created
        /// row also gets PagamentoRegistratoreCassa 4.
        /// </summary>
        internal Tipiincassi GetTipoIncassoBonusVacanza()
        {
            Conto.Model.Tipiincassi item = null;
            using (var ctx = new LibreriaDBContext())
            {
                item = new Conto.Model.Tipiincassi();
                var itemdb = ctx.tipiincassi.FirstOrDefault(x => x.Descrizione.ToUpper().Contains("BONUS VACANZA"));
                if (itemdb == null)
                {
                    itemdb = new Libreria.Model.tipiincassi();
                    itemdb.Descrizione = "BONUS VACANZA";
                    itemdb.PagamentoRegistratoreCassa = 4;
                    ctx.tipiincassi.Add(itemdb);
                    ctx.SaveChanges();
                }
                GestioneDB.CopiaProprieta(itemdb, item);
            }
            return item;
        }

        /// <summary>
        /// Builds the parking list of a structure and sums what each member still owes: open
        /// charges plus the tourist tax not yet paid. Tax parameters are read once for the
        /// structure before the loop.
        /// </summary>
        internal ObservableCollection<Conto.Model.OspitiParcheggio> CaricaParcheggio(int idstruttura, DateTime dataodierna)
        {
            var parametritasse = LibreriaHotelProvider.GetParametriTassaSoggiorno(idstruttura);
            var listaparcheggio = new ObservableCollection<Conto.Model.OspitiParcheggio>();
            using (var ctx = new LibreriaDBContext())
            {
                var parcheggio = ctx.ospitiparcheggio.Where(Tosp => Tosp.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura);
                var queryparcheggio = from Tosp in parcheggio
                                      select new
                                      {
                                          Id = Tosp.Id,
                                          componente = Tosp.prenotazionicomponenti,
                                          dettaglio = Tosp.prenotazionicomponenti.prenotazionidettaglio,
                                          prenotazione = Tosp.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                          anagrafica = Tosp.prenotazionicomponenti.anagrafica,
                                          risorse = (from Tpcr in Tosp.prenotazionicomponenti.prenotazionicomponentirisorse select new { componentirisorse = Tpcr, prerisorse = Tpcr.prenotazionirisorse, risorsa = Tpcr.prenotazionirisorse.risorse }),
                                          addebiti = (from Tadd in Tosp.prenotazionicomponenti.addebiti.Where(c => c.IdCassa == null) select new { addebito = Tadd })
                                      };
                var lista = queryparcheggio.ToList();
                foreach (var item in lista)
                {
                    var osp = new Conto.Model.OspitiParcheggio();
                    osp.Id = item.Id;
                    osp.IdComponente = item.componente.Id;
                    osp.NomeOspite = item.anagrafica.RagionprineVane.Trim();
                    foreach (var itemprenris in item.risorse)
                    {
                        DateTime dataarrivo;
                        DateTime datapartenza;
                        // A room link without dates falls back to the booking's arrival and
                        // departure. DataFine is moved forward one day so the last night's room
                        // still matches on the departure day. When several links cover
                        // dataodierna, the last one wins.
                        if (itemprenris.prerisorse.DataInizio == null)
                            dataarrivo = item.dettaglio.DataArrivo;
                        else
                            dataarrivo = itemprenris.prerisorse.DataInizio.Value;
                        if (itemprenris.prerisorse.DataFine == null)
                            datapartenza = item.dettaglio.DataPartenza;
                        else
                            datapartenza = itemprenris.prerisorse.DataFine.Value.AddDays(1);
                        if (dataarrivo <= dataodierna && datapartenza >= dataodierna)
                            osp.Camera = itemprenris.risorsa.Codice;
                    }
                    foreach (var itemadd in item.addebiti)
                    {
                        // A quantity of 0 counts as 1. For example, Valore 10 with Sconto 2 and
                        // Quantita 0 gives (10 - 2) * 1 = 8.
                        decimal qta = 1;
                        if (itemadd.addebito.Quantita != 0)
                            qta = itemadd.addebito.Quantita;
                        decimal valororiga = (itemadd.addebito.Valore - itemadd.addebito.Sconto) * qta;
                        osp.TotaleAddebiti = osp.TotaleAddebiti.AggiungiValore(valororiga);
                    }
                    // The tax is computed only for bookings that are not marked for manual tax.
                    // The amount already paid (TassaSoggiornoEffettuata) is subtracted before it
                    // is added to the total.
                    if (item.prenotazione.swTassaSoggiornoManuale == null || item.prenotazione.swTassaSoggiornoManuale == false)
                    {
                        int? pax = null;
                        int? minori = null;
                        var itemtass = LibreriaHotel.VarieHotel.CalcoloTassaSoggiorno(parametritasse, item.componente.prenotazionidettaglio.DataArrivo, item.componente.prenotazionidettaglio.DataPartenza, item.componente.EsenzioneTassaSoggiorno, item.componente.DecorrenzaEsenzioneTassaSoggiorno, ref pax, ref minori, item.componente.prenotazionidettaglio.prenotazioni.DataPrenotazione);
                        itemtass = itemtass.SottraiValore(item.componente.TassaSoggiornoEffettuata);
                        osp.TotaleAddebiti = osp.TotaleAddebiti.AggiungiValore(itemtass);
                    }
                    listaparcheggio.Add(osp);
                }
            }
            // Sorted by Camera, then by IdComponente, so members in the same room stay in a stable
            // order.
            var listareturn = new ObservableCollection<Conto.Model.OspitiParcheggio>(listaparcheggio.OrderBy(o => o.Camera).ThenBy(o1 => o1.IdComponente));
            return listareturn;
        }

        /// <summary>
        /// Deletes the parking rows only for items marked Selezionato. Ids with no row are skipped,
        /// and everything is saved once.
        /// </summary>
        internal void LiberaParcheggio(ObservableCollection<Conto.Model.OspitiParcheggio> listaparcheggio)
        {
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in listaparcheggio.Where(x => x.Selezionato))
                {
                    var parcheggio = ctx.ospitiparcheggio.FirstOrDefault(x => x.Id == item.Id);
                    if (parcheggio != null)
                        ctx.ospitiparcheggio.Remove(parcheggio);
                }
                ctx.SaveChanges();
            }

        }

        /// <summary>
        /// Works out the VAT left on a deposit after the receipts that used it. The deposit's
        /// ListaIva is reloaded from the database as a side effect. If no non-deferred receipt
        /// (swDifferito null) used the deposit, the list as it was on entry is returned.
        /// </summary>
        internal ObservableCollection<Conto.Model.Cassaiva> ControlloIvaAcconto(Conto.Model.Cassaacconti item)
        {
            ObservableCollection<Conto.Model.Cassaiva> returnvalue = new ObservableCollection<Cassaiva>(item.CassaAcconto.ListaIva);
            using (var DNROC = new LibreriaDBContext())
            {
                item.CassaAcconto.ListaIva = new ObservableCollection<Cassaiva>();
                foreach (var itemiva in DNROC.cassaiva.Where(x => x.IdCassa == item.CassaAcconto.Id))
                {
                    var itemvaconto = new Conto.Model.Cassaiva();
                    GestioneDB.CopiaProprieta(itemiva, itemvaconto);
                    item.CassaAcconto.ListaIva.Add(itemvaconto);
                }
                var query = from Tcassadett in DNROC.cassadettaglio
                            join Tcassa in DNROC.cassa on Tcassadett.IdCassa equals Tcassa.Id
                            where Tcassadett.IdCassaAcconti == item.Id && Tcassa.swDifferito == null
                            select new { cassadettaglio = Tcassadett, cassa = Tcassa, cassaiva = (from z in DNROC.cassaiva where z.IdCassa == Tcassa.Id select z).ToList() };
                var itemcassadett = query.ToList();
                if (itemcassadett.Count() != 0)
                {
                    foreach (var detiva in itemcassadett)
                    {
                        foreach (var itemiva in detiva.cassaiva)
                        {
                            // If the using receipt has more than one VAT line, or its taxable
                            // amount plus tax differs from the deposit line value, the VAT of the
                            // matching code is recomputed from the deposit Importo. Otherwise that
                            // line's amounts are subtracted. For example, one line with 100
                            // taxable and 10 tax against a 110 line takes 100 and 10 off the
                            // deposit VAT.
                            if (detiva.cassaiva.Count > 1 || FunzioniNumeriche.ToDecimal(detiva.cassaiva.Sum(z => z.Imponibile)) + FunzioniNumeriche.ToDecimal(detiva.cassaiva.Sum(z => z.Imposta)) != detiva.cassadettaglio.Valore)
                            {
                                var itemivaacconto = item.CassaAcconto.ListaIva.FirstOrDefault(x => x.CodiceIva == itemiva.CodiceIva);
                                if (itemivaacconto != null)
                                {
                                    itemivaacconto.Imposta = Libreria.Varie.CalcoloImposta(item.Importo, itemiva.CodiceIva, true);
                                    itemivaacconto.Imponibile = FunzioniNumeriche.SottraiValore(item.Importo, itemivaacconto.Imposta).Value;
                                }

                            }
                            else
                            {
                                var itemivaacconto = item.CassaAcconto.ListaIva.FirstOrDefault(x => x.CodiceIva == itemiva.CodiceIva);
                                if (itemivaacconto != null)
                                {
                                    itemivaacconto.Imponibile -= itemiva.Imponibile;
                                    itemivaacconto.Imposta = itemivaacconto.Imposta.SottraiValore(itemiva.Imposta);
                                }

                            }
                        }
                    }
                    returnvalue = new ObservableCollection<Cassaiva>(item.CassaAcconto.ListaIva);
                }

            }
            return returnvalue;

        }

        /// <summary>
        /// Returns true when the anagrafica appears in any booking member row. A null id is passed
        /// straight into the query.
        /// </summary>
        internal bool ControlloClienteAlloggiato(int? idanagrafica)
        {
            bool rit = false;
            using (var ctx = new LibreriaDBContext())
            {
                var prencomp = ctx.prenotazionicomponenti.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);
                if (prencomp != null)
                    rit = true;
            }
            return rit;
        }

        /// <summary>
        /// Returns the first payment of the receipt. When there is none, it returns an empty
        /// Cassaincassi rather than null.
        /// </summary>
        internal Cassaincassi GetIncassiCaparra(int idcassa)
        {
            var item = new Cassaincassi();
            using (var ctx = new LibreriaDBContext())
            {
                var itemdb = ctx.cassaincassi.FirstOrDefault(x => x.IdCassa == idcassa);
                if (itemdb != null)
                {
                    GestioneDB.CopiaProprieta(itemdb, item);
                }
            }
            return item;
        }

        /// <summary>
        /// Returns true when the member still has an open charge point (Stato "A").
        /// </summary>
        internal bool VerificaTavoliAperti(int idprenotazionicomponenti)
        {
            bool rit = false;
            using (var ctx = new LibreriaDBContext())
            {
                var puntoaddebito = ctx.gestionepuntiaddebito.FirstOrDefault(x => x.IdPrenotazioniComponenti == idprenotazionicomponenti && x.Stato == "A");
                if (puntoaddebito != null)
                    rit = true;
            }
            return rit;
        }
    }

}
