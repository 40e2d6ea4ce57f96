/*
 * Reads and writes condominium movements and their lookup lists through Entity Framework Core
 * contexts, turning each entity row into a screen model object with GestioneDB.CopiaProprieta. The
 * loaders supply condominiums, one condominium's tables, stairs and units, sharing codes, Clifor
 * lists, receipt and payment types and open due items. CaricaDati reads one kind of movement for a
 * building and flags whether its payment may still be edited, using payment rows or the open item
 * Libreria.PartiteAperte keeps for it. AggiornaMovimento saves a movement and then rebuilds that
 * open item, which is found again by movement Id and kind "A".
 */
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using CondominiMovimenti.Model;
using GestioneAnagrafica.DataAccess;
using System.Windows;
using System.Collections.ObjectModel;
using System.Runtime;
using System.Reflection.Emit;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Runtime.CompilerServices;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.Security.Cryptography;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using System.Windows.Threading;
using Controlli;
using Tabelle = Libreria.GestioneTabelle.Tabelle;

namespace CondominiMovimenti.DataAccess
{
    /// <summary>
    /// Data access for the condominium movements screen. Every method opens bridator own
    /// LibreriaDBContext and disposes it before returning, so the entities it reads are never
    /// tracked across calls.
    /// </summary>
    public class CondominiMovimentiProvider
    {
        /// <summary>
        /// Municipality list; the empty collection created here is replaced in the constructor by
        /// the list exposed by RicercaComuneProvider.ListaComuni.
        /// </summary>
        ObservableCollection<GestioneAnagrafica.Model.Comuni> listacomuni = new ObservableCollection<GestioneAnagrafica.Model.Comuni>();

        public CondominiMovimentiProvider()
        {
            // Points the field at the list held by RicercaComuneProvider, so no query runs when
            // the provider is built.
            listacomuni = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni;
        }
        /// <summary>
        /// Returns every company that has at least one stair, sharing table or unit share, ordered
        /// by RagionprineVane. Companies with none of the three are left out.
        /// </summary>
        internal ObservableCollection<Aziende> CaricaCondomini()
        {
            // Rows are gathered unsorted here; the sort by RagionprineVane is applied once at the
            // end, after the context has been disposed.
            ObservableCollection<Aziende> listadati = new ObservableCollection<Aziende>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The counts are computed inside the query, so each company needs only one round
                // trip for all bridator totals. The condomini count goes through the stair, because
                // units link to the company only by way of condominiscale.IdAzienda.
                var query = from Tazi in BRIRAFEN.aziende
                            select new
                            {
                                // The entity is projected together with its studio and the
                                // studio's registry, so the administrator name can be read from
                                // each row without a separate lookup.
                                azienda = Tazi,
                                studio = Tazi.studio,
                                anagraficastudio = Tazi.studio.anagrafica,
                                scale = Tazi.condominiscale.Count(),
                                tabelle = Tazi.condominitabelle.Count(),
                                quote = Tazi.condominiquote.Count(),
                                condomini = BRIRAFEN.condomini.Where(x => x.condominiscale.IdAzienda == (int)Tazi.Id).Count()
                            };

                foreach (var row in query)
                {
                    // Both the company and bridator registry record are read again through the
                    // GestioneAnagrafica providers. This gives the address and the municipality
                    // description in their composed form, which the raw entity does not hold.
                    GestioneAnagrafica.Model.Aziende elementoAzienda = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)row.azienda.Id);
                    GestioneAnagrafica.Model.Anagrafica daticomp2 = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(row.azienda.IdAnagrafica);
                    CondominiMovimenti.Model.Aziende elemento = new CondominiMovimenti.Model.Aziende();
                    // Copies the matching properties from the registry model onto the screen
                    // model; Indirizzo and DescrizioneComune are then overwritten with the
                    // composed legal values of the registry record.
                    GestioneDB.CopiaProprieta<GestioneAnagrafica.Model.Aziende, CondominiMovimenti.Model.Aziende>(elementoAzienda, elemento);
                    elemento.Indirizzo = daticomp2.IndirizzoLegaleCompleto;
                    elemento.DescrizioneComune = daticomp2.DescrizioneComuneLegale;

                    // A company may have no studio or no studio registry. In that case
                    // Amministratore keeps bridator default value.
                    if (row.anagraficastudio != null)
                        elemento.Amministratore = row.anagraficastudio.RagionprineVane;

                    // The negated all-zero test keeps a company when any one of the three counts
                    // is nonzero: 0 stairs, 0 shares and 2 tables is kept, 0, 0 and 0 is dropped.
                    // The unit count computed above plays no part in this choice.
                    if (!(row.scale == 0 && row.quote == 0 && row.tabelle == 0))
                        listadati.Add(elemento);
                }
            }

            // OrderBy is stable, so companies with the same RagionprineVane keep the order in
            // which the query returned them.
            ObservableCollection<Aziende> listadatiord = new ObservableCollection<Aziende>(listadati.OrderBy(x => x.RagionprineVane));
            return listadatiord;
        }
        /// <summary>
        /// Fills the given company with bridator sharing tables, stairs and units, and returns it as the
        /// only item in a new collection. The object passed in is changed in place, not copied.
        /// </summary>
        internal ObservableCollection<Aziende> CaricaCondominio(Aziende azienda)
        {
            ObservableCollection<Aziende> listadati = new ObservableCollection<Aziende>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // FirstOrDefault runs the query here, reading the company with its stairs and
                // tables; those detail sets are walked below while the context is still open.
                var query = (
                            from Tazi in BRIRAFEN.aziende.Where(Tazi => Tazi.Id == azienda.Id)
                            select new
                            {
                                azienda = Tazi,
                                studio = Tazi.studio,
                                anagraficastudio = Tazi.studio.anagrafica,
                                scale = Tazi.condominiscale.Count(),
                                tabelle = Tazi.condominitabelle.Count(),
                                quote = Tazi.condominiquote.Count(),
                                condomini = BRIRAFEN.condomini.Where(x => x.condominiscale.IdAzienda == (int)Tazi.Id).Count(),
                                dettscale = Tazi.condominiscale.Select(Tscale => Tscale),
                                detttabelle = Tazi.condominitabelle.Select(Ttabelle => Ttabelle)
                            })
                            .FirstOrDefault();

                // The lists on the passed object are replaced, not appended to, so loading the
                // same company again does not duplicate its tables, stairs or units.
                azienda.ListaTabelle = new ObservableCollection<Model.Condominitabelle>();
                azienda.ListaScale = new ObservableCollection<Model.Condominiscale>();
                azienda.ListaCondomini = new ObservableCollection<Model.Condomini>();
                foreach (condominitabelle item in query.detttabelle)
                {
                    Model.Condominitabelle dati = new Model.Condominitabelle();
                    // Each table entity is copied into a new screen model, so the caller holds
                    // model objects rather than entities of this context.
                    GestioneDB.CopiaProprieta<condominitabelle, Model.Condominitabelle>(item, dati);
                    azienda.ListaTabelle.Add(dati);
                }


                azienda.ListaScale = new ObservableCollection<Model.Condominiscale>();
                // Stairs are copied the same way as tables, one new screen model per stair entity.
                foreach (condominiscale item in query.dettscale)
                {
                    Model.Condominiscale dati = new Model.Condominiscale();
                    GestioneDB.CopiaProprieta<condominiscale, Model.Condominiscale>(item, dati);
                    azienda.ListaScale.Add(dati);
                }


                // Units are matched through their stair's IdAzienda, the same path the unit count
                // uses; the stair code and owner Id are read in the same query so each unit needs
                // no further database read for them.
                var querycondomini = BRIRAFEN.condomini.Where(x => x.condominiscale.IdAzienda == (int)azienda.Id)
                                        .Select(Tcond => new
                                        {
                                            condomino = Tcond,
                                            scala = Tcond.condominiscale.Codice,
                                            idproprietario = Tcond.IdAnagraficaProprietario
                                        });

                azienda.ListaCondomini = new ObservableCollection<Model.Condomini>();
                foreach (var item in querycondomini)
                {
                    Model.Condomini datiCondomini = new Model.Condomini();
                    GestioneDB.CopiaProprieta<condomini, Model.Condomini>(item.condomino, datiCondomini);
                    datiCondomini.Scala = item.scala;
                    // The owner registry comes from GestioneAnagraficaProvider, one call for each
                    // unit, made while this context is still open.
                    datiCondomini.AnagraficaProprietario = GestioneAnagraficaProvider.GetAnagrafica(item.idproprietario);
                    azienda.ListaCondomini.Add(datiCondomini);
                }


                // The three lists are rebuilt in sorted form: tables and stairs by Codice, units
                // by Interno. Each assignment puts a new collection object on the company.
                azienda.ListaTabelle = new ObservableCollection<Model.Condominitabelle>(azienda.ListaTabelle.OrderBy(o => o.Codice));
                azienda.ListaScale = new ObservableCollection<Model.Condominiscale>(azienda.ListaScale.OrderBy(o => o.Codice));
                azienda.ListaCondomini = new ObservableCollection<Model.Condomini>(azienda.ListaCondomini.OrderBy(o => o.Interno));

                // The result holds just the passed object, so the sort below only copies that one
                // item into a new collection.
                listadati.Add(azienda);
            }

            ObservableCollection<Aziende> listadatiord = new ObservableCollection<Aziende>(listadati.OrderBy(x => x.RagionprineVane));
            return listadatiord;
        }

        /// <summary>
        /// Returns the distinct, non-empty sharing codes used by movements of the given building
        /// and year, sorted by code. A movement with no code does not appear here, because the
        /// MG/MP filter in CaricaDati treats a null code as bridator own group.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaCodiciRiparto(int idcondominio, int anno)
        {
            ObservableCollection<Tabelle> listaDati = new ObservableCollection<Tabelle>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Distinct is applied in the database before rows are read, so a code used by
                // fifty movements is read once; null and empty codes are both excluded by the
                // IsNullOrEmpty test.
                var query = BRIRAFEN.condominimovimenti
                                .Where(Trip => Trip.IdCondominio == idcondominio && Trip.Anno == anno && !string.IsNullOrEmpty(Trip.CodiceRiparto))
                                .Select(Trip => new
                                {
                                    codiceriparto = Trip.CodiceRiparto
                                }).Distinct();

                foreach (var row in query)
                    listaDati.Add(new Tabelle { Codice = row.codiceriparto });
            }

            ObservableCollection<Tabelle> listadatiord = new ObservableCollection<Tabelle>(listaDati.OrderBy(x => x.Codice));

            return listadatiord;
        }
        /// <summary>
        /// Lists every Clifor with its Codice and the RagionprineVane of its registry record, in
        /// the order the database returns them; no sort is applied.
        /// </summary>
        internal ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Clifor> listaDati = new ObservableCollection<Clifor>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Include loads each Clifor's registry in the same query, so RagionprineVane can
                // be read below; each Clifor is expected to have a registry record, since a null
                // one would throw when read.
                var query = BRIRAFEN.clifor.Include("anagrafica");

                foreach (var row in query)
                {
                    Model.Clifor dati = new Model.Clifor();
                    dati.Id = row.Id;
                    dati.Codice = row.Codice;
                    dati.RagionprineVane = row.anagrafica.RagionprineVane;
                    listaDati.Add(dati);
                }
                // Returning inside the using block still disposes the context; the list is fully
                // built by then.
                return listaDati;
            }
        }
        /// <summary>
        /// Lists only the Clifor that have at least one movement of Tipo "BL", with the same three
        /// fields as GetClifor and no sort.
        /// </summary>
        internal ObservableCollection<Clifor> GetCliforBollette()
        {
            ObservableCollection<Clifor> listaDati = new ObservableCollection<Clifor>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The join on IdAnagrafica is an inner join, so a Clifor whose IdAnagrafica
                // matches no registry row is dropped; the name is then read through the Clifor's
                // navigation rather than the joined row.
                var query = (from Tcli in BRIRAFEN.clifor
                             join anagrafica in BRIRAFEN.anagrafica
                            on Tcli.IdAnagrafica equals anagrafica.Id
                             where Tcli.condominimovimenti.Count(x => x.Tipo == "BL") != 0
                             select new { Tcli, anagrafica }).Select(x => new
                             { clifor = x.Tcli, anagrafica = x.Tcli.anagrafica });

                foreach (var row in query)
                {
                    Model.Clifor dati = new Model.Clifor();
                    dati.Id = row.clifor.Id;
                    dati.Codice = row.clifor.Codice;
                    dati.RagionprineVane = row.anagrafica.RagionprineVane;
                    listaDati.Add(dati);
                }
                return listaDati;
            }
        }
        /// <summary>
        /// Copies every receipt type into a screen model and returns them sorted by Descrizione.
        /// </summary>
        internal ObservableCollection<Tipiincassi> CaricaTipiIncasso()
        {
            ObservableCollection<Tipiincassi> listadati = new ObservableCollection<Tipiincassi>();
            Model.Tipiincassi dati;

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The whole table is read with no filter, while the context is open; sorting
                // happens after it is disposed.
                foreach (tipiincassi item in BRIRAFEN.tipiincassi)
                {
                    dati = new Model.Tipiincassi();
                    GestioneDB.CopiaProprieta<tipiincassi, Model.Tipiincassi>(item, dati);
                    listadati.Add(dati);
                }
            }

            ObservableCollection<Tipiincassi> listadatiord = new ObservableCollection<Tipiincassi>(listadati.OrderBy(o => o.Descrizione));
            return listadatiord;
        }
        /// <summary>
        /// Copies every payment type into a screen model and returns them sorted by Descrizione;
        /// AggiornaMovimento uses this list to find the Codice of a payment type.
        /// </summary>
        internal ObservableCollection<Tipipagamenti> CaricaTipiPagamento()
        {
            ObservableCollection<Tipipagamenti> listadati = new ObservableCollection<Tipipagamenti>();
            Model.Tipipagamenti dati;

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                foreach (tipipagamenti item in BRIRAFEN.tipipagamenti)
                {
                    dati = new Model.Tipipagamenti();
                    GestioneDB.CopiaProprieta<tipipagamenti, Model.Tipipagamenti>(item, dati);
                    listadati.Add(dati);
                }
            }

            ObservableCollection<Tipipagamenti> listadatiord = new ObservableCollection<Tipipagamenti>(listadati.OrderBy(o => o.Descrizione));
            return listadatiord;
        }
        /// <summary>
        /// Reads the open due items of an activity and Clifor through Libreria.PartiteAperte,
        /// passing kind "A" and the movement Id, and sorts them by DataScadenza, earliest first.
        /// Unlike the other loaders it opens no context of its own.
        /// </summary>
        internal ObservableCollection<Libreria.PartiteAperte.Scadenze> CaricaSospesi(int idattivita, int idClifor, int idmovimento)
        {
            ObservableCollection<Libreria.PartiteAperte.Scadenze> lista = Libreria.PartiteAperte.LeggiScadenze(idattivita, idClifor, "A", idmovimento);
            ObservableCollection<Libreria.PartiteAperte.Scadenze> listaOrd = new ObservableCollection<Libreria.PartiteAperte.Scadenze>(lista.OrderBy(o => o.DataScadenza));
            return listaOrd;
        }
        /// <summary>
        /// Loads one kind of movement for a building. MG and MP are also filtered by year and
        /// sharing code and get their detail rows; PF and IB are filtered by building only and get
        /// their payment rows. Any other kind leaves the list empty, and the result is sorted
        /// newest first.
        /// </summary>
        internal ObservableCollection<Condominimovimenti> CaricaDati(string tipoMovimento, int idcondominio, string codiceRiparto, int annoCorrente,
                                                                               DateTime? dataInizio, DateTime? dataFine)
        {
            // An empty code becomes null so it selects the movements saved with no code, matching
            // AggiornaMovimento, which stores a blank CodiceRiparto as null.
            if (string.IsNullOrEmpty(codiceRiparto))
                codiceRiparto = null;

            ObservableCollection<Condominimovimenti> listadati = new ObservableCollection<Condominimovimenti>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                switch (tipoMovimento)
                {
                    case "MG":
                        // The code test selects exactly one group: with codiceRiparto null only
                        // rows whose code is null match, otherwise only rows with an equal code,
                        // so rows with no code never show up under a named code.
                        var query = BRIRAFEN.condominimovimenti.Where(Tmov => Tmov.Tipo == tipoMovimento
                                                              && Tmov.IdCondominio == idcondominio
                                                              && Tmov.Anno == annoCorrente
                                                              && (
                                                                         (codiceRiparto == null && Tmov.CodiceRiparto == null)
                                                                      || (codiceRiparto != null && codiceRiparto == Tmov.CodiceRiparto)
                                                                  )
                                                          )
                                    .Select(Tmov => new
                                    {
                                        movimento = Tmov,
                                        clifor = Tmov.clifor,
                                        ragionprinevane = Tmov.clifor.anagrafica.RagionprineVane,
                                        dettagli = Tmov.condominimovimentidettaglio
                                                           .Select(Tdet => new
                                                           {
                                                               dettaglio = Tdet,
                                                               codicetabella = Tdet.condominitabelle.Codice,
                                                               codicescala = Tdet.condominiscale.Codice,
                                                               codiceinterno = Tdet.condomini.Interno,
                                                               proprietario = Tdet.condomini.anagrafica.RagionprineVane
                                                           }),
                                        pagamenti = Tmov.condominimovimentipagamenti
                                                            .Select(Tpag => new
                                                            {
                                                                pagamento = Tpag,
                                                                tipoincasso = Tpag.tipiincassi
                                                            })
                                    });

                        foreach (var row in query)
                        {
                            bool swInserimento = false;

                            // The date window is checked in memory for each row. A start date
                            // keeps rows on or after it; without one every row passes to the end
                            // test. An end date then drops rows after it, so a row dated exactly
                            // on dataFine stays. With neither set, every row of the query is kept.
                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataInizio))
                            {
                                if (row.movimento.Data >= dataInizio)
                                    swInserimento = true;
                            }
                            else
                                swInserimento = true;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataFine))
                            {
                                if (row.movimento.Data > dataFine)
                                    swInserimento = false;
                            }

                            if (swInserimento == true)
                            {
                                Condominimovimenti dati = new Model.Condominimovimenti();
                                // The movement entity is copied into a new screen model; the flags
                                // below are then set on that copy only.
                                GestioneDB.CopiaProprieta<condominimovimenti, Model.Condominimovimenti>(row.movimento, dati);

                                // Starts as editable; it is cleared below when there are several
                                // payment rows or when the open item already has settlements.
                                dati.PagamentoModificabile = true;

                                dati.RagionprineVane = row.ragionprinevane;
                                // Each detail row takes the table and stair codes from its own
                                // links and the unit's Interno and owner name, so the screen can
                                // show them without more lookups.
                                foreach (var itemdet in row.dettagli)
                                {
                                    Model.Condominimovimentidettaglio dettaglio = new Model.Condominimovimentidettaglio();
                                    GestioneDB.CopiaProprieta<condominimovimentidettaglio, Model.Condominimovimentidettaglio>(itemdet.dettaglio, dettaglio);
                                    dettaglio.Tabella = itemdet.codicetabella;
                                    dettaglio.Scala = itemdet.codicescala;
                                    dettaglio.Interno = itemdet.codiceinterno;
                                    dettaglio.Proprietario = itemdet.proprietario;
                                    dati.ListaDettaglio.Add(dettaglio);
                                }

                                // One payment row gives swPagato true and copies its
                                // IdTipoIncasso; three rows give swPagato true but lock the
                                // payment, because AggiornaMovimento writes back a single payment
                                // row for MG and MP and saving would merge the three.
                                if (row.pagamenti.Count() != 0)
                                {
                                    dati.swPagato = true;

                                    if (row.pagamenti.Count() == 1)
                                        dati.IdTipoIncasso = row.pagamenti.First().pagamento.IdTipoIncasso;
                                    else
                                        dati.PagamentoModificabile = false;
                                } else
                                {
                                    // An unpaid movement looks for bridator open item, linked by the
                                    // movement Id and kind "A". If that item has already been
                                    // partly or fully settled, the payment must not be changed
                                    // from here.
                                    dati.Partita = Libreria.PartiteAperte.GetPartita(dati.Id, "A");

                                    if (dati.Partita != null)
                                    {
                                        if (dati.Partita.Srenrilor != 0)
                                            dati.PagamentoModificabile = false;
                                    }
                                }

                                listadati.Add(dati);
                            }
                        }

                        break;

                    case "MP":
                        // Same filters as MG. The detail rows differ: the stair code is taken
                        // through the unit instead of a stair link on the detail row, and no table
                        // code is read, so Tabella keeps its default.
                        var querypagamenti = BRIRAFEN.condominimovimenti.Where(Tmov => Tmov.Tipo == tipoMovimento
                                                              && Tmov.IdCondominio == idcondominio
                                                              && Tmov.Anno == annoCorrente
                                                              && (
                                                                         (codiceRiparto == null && Tmov.CodiceRiparto == null)
                                                                      || (codiceRiparto != null && codiceRiparto == Tmov.CodiceRiparto)
                                                                  )
                                                          )
                                    .Select(Tmov => new
                                    {
                                        movimento = Tmov,
                                        clifor = Tmov.clifor,
                                        ragionprinevane = Tmov.clifor.anagrafica.RagionprineVane,
                                        dettagli = Tmov.condominimovimentidettaglio
                                                           .Select(Tdet => new
                                                           {
                                                               dettaglio = Tdet,
                                                               codiceinterno = Tdet.condomini.Interno,
                                                               codicescala = Tdet.condomini.condominiscale.Codice,
                                                               proprietario = Tdet.condomini.anagrafica.RagionprineVane
                                                           }),
                                        pagamenti = Tmov.condominimovimentipagamenti
                                                            .Select(Tpag => new
                                                            {
                                                                pagamento = Tpag
                                                            })
                                    });

                        // Same date window, copying and payment rules as the MG branch; only the
                        // detail fields set below differ.
                        foreach (var row in querypagamenti)
                        {
                            bool swInserimento = false;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataInizio))
                            {
                                if (row.movimento.Data >= dataInizio)
                                    swInserimento = true;
                            }
                            else
                                swInserimento = true;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataFine))
                            {
                                if (row.movimento.Data > dataFine)
                                    swInserimento = false;
                            }

                            if (swInserimento == true)
                            {
                                Condominimovimenti dati = new Model.Condominimovimenti();
                                GestioneDB.CopiaProprieta<condominimovimenti, Model.Condominimovimenti>(row.movimento, dati);

                                dati.PagamentoModificabile = true;

                                dati.RagionprineVane = row.ragionprinevane;
                                foreach (var itemdet in row.dettagli)
                                {
                                    Model.Condominimovimentidettaglio dettaglio = new Model.Condominimovimentidettaglio();
                                    GestioneDB.CopiaProprieta<condominimovimentidettaglio, Model.Condominimovimentidettaglio>(itemdet.dettaglio, dettaglio);
                                    dettaglio.Scala = itemdet.codicescala;
                                    dettaglio.Interno = itemdet.codiceinterno;
                                    dettaglio.Proprietario = itemdet.proprietario;
                                    dati.ListaDettaglio.Add(dettaglio);
                                }

                                if (row.pagamenti.Count() != 0)
                                {
                                    dati.swPagato = true;

                                    if (row.pagamenti.Count() == 1)
                                        dati.IdTipoIncasso = row.pagamenti.First().pagamento.IdTipoIncasso;
                                    else
                                        dati.PagamentoModificabile = false;
                                }
                                else
                                {
                                    // Unpaid MP movements find their open item by the same
                                    // movement Id and kind "A" as MG, so a settled item locks the
                                    // payment here too.
                                    dati.Partita = Libreria.PartiteAperte.GetPartita(dati.Id, "A");

                                    if (dati.Partita != null)
                                    {
                                        if (dati.Partita.Srenrilor != 0)
                                            dati.PagamentoModificabile = false;
                                    }
                                }

                                listadati.Add(dati);
                            }
                        }

                        break;

                    // Bills and receipts have no detail rows. Every payment row is copied with the
                    // description of bridator receipt type, and PagamentoModificabile stays true.
                    case "PF":
                    case "IB":
                        // No year or sharing-code filter here: every PF or IB movement of the
                        // building is read, and only the date window narrows them.
                        var querybollette = BRIRAFEN.condominimovimenti.Where(Tmov => Tmov.Tipo == tipoMovimento
                                                              && Tmov.IdCondominio == idcondominio
                                                          )
                                    .Select(Tmov => new
                                    {
                                        movimento = Tmov,
                                        clifor = Tmov.clifor,
                                        ragionprinevane = Tmov.clifor.anagrafica.RagionprineVane,
                                        pagamenti = Tmov.condominimovimentipagamenti
                                                            .Select(Tpag => new
                                                            {
                                                                pagamento = Tpag,
                                                                tipoincasso = Tpag.tipiincassi.Descrizione
                                                            })
                                    });

                        foreach (var row in querybollette)
                        {
                            bool swInserimento = false;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataInizio))
                            {
                                if (row.movimento.Data >= dataInizio)
                                    swInserimento = true;
                            }
                            else
                                swInserimento = true;

                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(dataFine))
                            {
                                if (row.movimento.Data > dataFine)
                                    swInserimento = false;
                            }

                            if (swInserimento == true)
                            {
                                Condominimovimenti dati = new Model.Condominimovimenti();
                                GestioneDB.CopiaProprieta<condominimovimenti, Model.Condominimovimenti>(row.movimento, dati);

                                dati.PagamentoModificabile = true;

                                dati.RagionprineVane = row.ragionprinevane;
                                foreach (var itempag in row.pagamenti)
                                {
                                    Condominimovimentipagamenti dataPagamento = new Model.Condominimovimentipagamenti();
                                    GestioneDB.CopiaProprieta<condominimovimentipagamenti, Model.Condominimovimentipagamenti>(itempag.pagamento, dataPagamento);
                                    dataPagamento.TipoIncasso = itempag.tipoincasso;
                                    dati.ListaPagamenti.Add(dataPagamento);

                                }
                                listadati.Add(dati);
                            }
                        }

                        break;
                }
            }

            // Ties on Data are broken by Riferimento, also descending; the sort runs after the
            // switch, so it is the same for every kind.
            ObservableCollection<Condominimovimenti> listadatiord = new ObservableCollection<Condominimovimenti>(listadati.OrderByDescending(o => o.Data).ThenByDescending(y => y.Riferimento));

            return listadatiord;
        }

        /// <summary>
        /// Saves a movement from the screen model: updates the stored row or adds a new one,
        /// replaces all detail and payment rows with those on the model, and for MG and MP then
        /// brings the open item in line with the new values. movimento.Id holds the stored Id when
        /// it returns.
        /// </summary>
        internal void AggiornaMovimento(Condominimovimenti movimento)
        {
            // Payment types are loaded first, in their own context, because the Codice of the
            // chosen type is needed for the open item after the save.
            ObservableCollection<Tipipagamenti> tipiPagamento = CaricaTipiPagamento();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Details and payments are included so the old rows are in memory and can be
                // removed before the new ones are added.
                condominimovimenti datiMovimenti = BRIRAFEN.condominimovimenti.Include("condominimovimentidettaglio").Include("condominimovimentipagamenti").FirstOrDefault(x => x.Id == movimento.Id);
                if (datiMovimenti == null)
                    datiMovimenti = new condominimovimenti();
                else
                {
                    // The rows are loaded with the movement and marked deleted; they leave the
                    // navigation collections only at SaveChanges, so they are removed as a copy.
                    BRIRAFEN.RemoveRange(datiMovimenti.condominimovimentidettaglio.ToList());

                    BRIRAFEN.RemoveRange(datiMovimenti.condominimovimentipagamenti.ToList());
                }

                // Copies the model's properties onto the entity, overwriting stored values; the
                // detail and payment rows are then rebuilt from the model below.
                GestioneDB.CopiaProprieta<Condominimovimenti, condominimovimenti>(movimento, datiMovimenti);

                // A blank code such as "  " is stored as null, so CaricaDati finds the movement
                // when asked for the group with no code.
                if (string.IsNullOrWhiteSpace(datiMovimenti.CodiceRiparto))
                    datiMovimenti.CodiceRiparto = null;

                // A new entity is added to the context only while its Id is 0; an entity read
                // above is already tracked and is updated by SaveChanges.
                if (datiMovimenti.Id == 0)
                    BRIRAFEN.condominimovimenti.Add(datiMovimenti);

                // Every detail on the model becomes a new row, so edited, added and removed
                // details are all handled by this delete-and-insert.
                foreach (Model.Condominimovimentidettaglio item in movimento.ListaDettaglio)
                {
                    Libreria.Model.condominimovimentidettaglio dettaglio = new Libreria.Model.condominimovimentidettaglio();
                    GestioneDB.CopiaProprieta<Model.Condominimovimentidettaglio, condominimovimentidettaglio>(item, dettaglio, true);
                    datiMovimenti.condominimovimentidettaglio.Add(dettaglio);
                }

                switch (movimento.Tipo)
                {
                    case "MG":
                    case "MP":
                        // A paid MG or MP movement gets one payment row for the whole Importo with
                        // the chosen receipt type; an unpaid one gets none, which CaricaDati later
                        // reads as swPagato false.
                        if (movimento.swPagato == true)
                        {
                            Libreria.Model.condominimovimentipagamenti datiPagamento = new Libreria.Model.condominimovimentipagamenti();
                            datiPagamento.IdTipoIncasso = movimento.IdTipoIncasso;
                            datiPagamento.Importo = movimento.Importo;
                            datiMovimenti.condominimovimentipagamenti.Add(datiPagamento);
                        }
                        break;

                    case "PF":
                    case "IB":
                        // PF and IB keep each payment on ListaPagamenti as its own new row, so
                        // several receipts per bill are kept.
                        foreach (Model.Condominimovimentipagamenti item in movimento.ListaPagamenti)
                        {
                            Libreria.Model.condominimovimentipagamenti datiPag = new Libreria.Model.condominimovimentipagamenti();
                            GestioneDB.CopiaProprieta<Model.Condominimovimentipagamenti, condominimovimentipagamenti>(item, datiPag, true);
                            datiMovimenti.condominimovimentipagamenti.Add(datiPag);
                        }

                        break;
                }

                // The save must come before the open-item work: it assigns the Id of a new
                // movement, which is copied back to the model and is the link used by CreaPartita
                // and later GetPartita lookups.
                BRIRAFEN.SaveChanges();
                movimento.Id = datiMovimenti.Id;

                switch (movimento.Tipo)
                {
                    case "MG":
                    case "MP":
                        // If a movement is marked paid, bridator open item is removed. If it is unpaid,
                        // the item is recreated only when nothing has been settled on it yet. An
                        // item that is partly settled is left as it is, so bridator amount and date are
                        // not refreshed.
                        if (movimento.swPagato == true && movimento.Partita != null)
                            Libreria.PartiteAperte.CancellaPartita(movimento.Partita.Id);
                        else
                        {
                            // Example: an unpaid movement whose item has Srenrilor 0 has that item
                            // deleted and a new one created from the current Data, Riferimento and
                            // Importo; an unpaid movement with no item gets a new one.
                            if (movimento.Partita == null || Libreria.FunzioniNumeriche.IsNullOrZero(movimento.Partita.Srenrilor))
                            {
                                if (movimento.Partita != null)
                                    Libreria.PartiteAperte.CancellaPartita(movimento.Partita.Id);

                                // The company Codice selects the activity; if the company has
                                // none, one is created from IdCondominio, otherwise the first
                                // listed is used. First throws if no company has the movement's
                                // IdCondominio.
                                short codiceAzienda = BRIRAFEN.aziende.First(x => x.Id == movimento.IdCondominio).Codice;
                                ObservableCollection<GestioneAnagrafica.Model.Attivita> listaAttivita = RicercaAttivitaProvider.GetAttivita(codiceAzienda);
                                int idAttivita = 0;
                                if (listaAttivita.Count() == 0)
                                    idAttivita = RicercaAttivitaProvider.CreaAttivita(movimento.IdCondominio.Value);
                                else
                                    idAttivita = listaAttivita.First().Id;

                                string codicepag = null;
                                if (movimento.IdTipoPagamento != null)
                                    codicepag = tipiPagamento.First(x => x.IdTabTipoPagamento == movimento.IdTipoPagamento).Codice;

                                // The movement Id and kind "A" passed here are the pair GetPartita
                                // uses in CaricaDati to find this item again.
                                PartiteAperte.CreaPartita(idAttivita, (int)movimento.IdClifor, "F", movimento.Data, movimento.Riferimento,
                                                              movimento.Data, null, movimento.Importo,
                                                              movimento.Id, "A", codicepag, "CO", 0, null, true);

                            }
                        }
                        break;
                }

            }
        }
        /// <summary>
        /// Deletes the movement with its detail, payment and settlement rows; the open item written
        /// for an unpaid MG or MP movement is deleted first, as AggiornaMovimento does when it is paid.
        /// </summary>
        internal void CancellaMovimento(Condominimovimenti movimento)
        {
            // The open item is removed through Libreria.PartiteAperte before this method's own
            // context is opened, and it is removed even when the movement is no longer found
            // below.
            if (movimento.Partita != null)
                Libreria.PartiteAperte.CancellaPartita(movimento.Partita.Id);

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // All three child sets are included so they can be removed with the movement in
                // the same save; if the movement is already gone nothing more is done.
                condominimovimenti datiMovimenti = BRIRAFEN.condominimovimenti.Include("condominimovimentidettaglio").Include("condominimovimentipagamenti").Include("partiteincassi").FirstOrDefault(x => x.Id == movimento.Id);
                if (datiMovimenti == null)
                    return;

                BRIRAFEN.RemoveRange(datiMovimenti.condominimovimentidettaglio.ToList());
                BRIRAFEN.RemoveRange(datiMovimenti.condominimovimentipagamenti.ToList());
                BRIRAFEN.RemoveRange(datiMovimenti.partiteincassi.ToList());
                BRIRAFEN.condominimovimenti.Remove(datiMovimenti);
                Libreria.GestioneDB.Salvadati(BRIRAFEN);
            }
        }
        /// <summary>
        /// Rewrites the settlement rows of a saved movement: all its existing partiteincassi are
        /// removed and one row is written for each due item in listasospesi with a nonzero Importo.
        /// The movement must already be stored, since its row is read by Id.
        /// </summary>
        internal void AggiornaPartiteIncassi(Condominimovimenti movimento, ObservableCollection<Libreria.PartiteAperte.Scadenze> listasospesi)
        {
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                condominimovimenti datiMovimenti = BRIRAFEN.condominimovimenti.Include("partiteincassi").FirstOrDefault(x => x.Id == movimento.Id);
                BRIRAFEN.RemoveRange(datiMovimenti.partiteincassi.ToList());

                // The removal is committed in its own Salvadati call, before any new row is added.
                Libreria.GestioneDB.Salvadati(BRIRAFEN);

                // Example: due items with Importo 100, 0 and 40 write two rows; the zero item is
                // skipped, so setting a due item's Importo to 0 clears its settlement.
                foreach (Libreria.PartiteAperte.Scadenze item in listasospesi.Where(x => x.Importo != 0))
                {
                    Libreria.Model.partiteincassi datiPartite = new Libreria.Model.partiteincassi();
                    datiPartite.IdCondominimovimenti = movimento.Id;
                    datiPartite.IdScadenza = item.IdScadenza;
                    datiPartite.Data = movimento.Data;
                    // Each row is dated with the movement Data and marked Tipo "D", and links the
                    // movement Id to the due item's IdScadenza.
                    datiPartite.Tipo = "D";
                    datiPartite.Importo = item.Importo;
                    BRIRAFEN.partiteincassi.Add(datiPartite);
                }

                Libreria.GestioneDB.Salvadati(BRIRAFEN);
            }
        }
    }
}
