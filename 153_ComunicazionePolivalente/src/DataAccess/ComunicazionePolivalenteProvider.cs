/*
 * Serves the VAT communication screens with data from LibreriaDBContext. Lookup lists come first:
 * the company's activities, studios, clients and suppliers, VAT sections, reconciliation rows, the
 * legal representative, journal entries and cash documents for a year. LeggiSpesometro builds each
 * report with its header, the section lists FA to TU and the single TA record. The Aggiorna
 * methods use Id 0 to mean a new row that gets inserted; any other Id means an update of the
 * stored row, and a successful save writes the generated Id back. Several queries read
 * InfoGlobali.IdAziendaCorrente, so that value must be set before they are called.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using ComunicazionePolivalente.Model;
using LibreriaContabilita.Model;
using GestioneAnagrafica.DataAccess;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;
using System.Linq;
using System.Windows;
using GestioneAnagrafica.Model;
using LibreriaContabilita.DataAccess;
using ClientiFornitori = ComunicazionePolivalente.Model.ClientiFornitori;

namespace ComunicazionePolivalente.DataAccess
{
    /// <summary>
    /// Reads the VAT communication data for the current company and saves bridator header and each
    /// section. Every method opens bridator own database context and disposes it before returning, so
    /// the objects returned are detached copies.
    /// </summary>
    public class ComunicazionePolivalenteProvider
    {
        #region Costruttori

        public ComunicazionePolivalenteProvider()
        {
        }


        #endregion
        #region Metodi
        private void CaricaDati()
        {



        }

        /// <summary>
        /// Returns the current company's accounting activities, each with its yearly data in
        /// ListaEsercizi. Activities whose swAttivitaNoContabile is true are left out, while those
        /// holding null or false are kept. The result is in query order, with no explicit sort.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            var s = new ObservableCollection<Aziendeattivita>();
            var att = new Aziendeattivita();
            using (var ctx = new LibreriaDBContext())
            {
                // Include pulls the aziendeattivitadatiannuali rows in the same query, so the
                // inner loop can walk them before the context is disposed.
                var LeggiAttivita = from x in ctx.aziendeattivita.Include("aziendeattivitadatiannuali").Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente).Where(x => x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)
                select x;

                foreach(var item in LeggiAttivita)
                {
                    // A new Aziendeattivita is built for each row, so every entry added to s is a
                    // separate object. Only the listed fields are carried over, and ListaEsercizi
                    // starts empty on each one.
                    att = new Aziendeattivita
                    {
                        Id = item.Id,
                        Codice = item.Codice,
                        Descrizione = item.Descrizione,
                        DataInizioAttivita = item.DataInizioAttivita,
                        DataFineAttivita = item.DataFineAttivita,
                        Atecofin2007 = item.Atecofin2007,
                        DescrizioneAttivita2007 = item.DescrizioneAttivita2007,
                        ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>()
                    };

                    // Each yearly row goes through GestioneDB.CopiaProprieta into a fresh
                    // Aziendeattivitadatiannuali, so the entity itself is never placed in the
                    // list.
                    foreach (var itema in item.aziendeattivitadatiannuali)
                    {
                        var attdatiannuali = new Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(itema,attdatiannuali);
                        att.ListaEsercizi.Add(attdatiannuali);
                    }

                    s.Add(att);
                }
            }
            return s;
        }

        /// <summary>
        /// Returns every studio with its name and tax code, sorted by RagionprineVane. A blank
        /// Studio is placed before them.
        /// </summary>
        internal ObservableCollection<Studio> LeggiStudi()
        {
            var s = new ObservableCollection<Studio>();
            var studio = new Studio();
            // The blank entry is added before the query runs. The list therefore holds at least
            // one element even when the studio table is empty, and callers must expect an entry
            // whose Id is the type's default.
            s.Add(studio);
            IQueryable<Studio> q;
            using (var ctx = new LibreriaDBContext())
            {
                // Include together with the projection takes the name and tax code from the linked
                // anagrafica row. The OrderBy sits on the query itself, so the order is set by the
                // database.
                q = from Tstudio in ctx.studio.Include("anagrafica").OrderBy(z=>z.anagrafica.RagionprineVane)
                    select new Studio
                    {
                        Id = Tstudio.Id,
                        RagionprineVane = Tstudio.anagrafica.RagionprineVane,
                        CodiceFiscale = Tstudio.anagrafica.CodiceFiscale
                    };
                // The projected objects are copied into new Studio instances while the context is
                // still open, because enumerating q after the using block would need the disposed
                // context.
                foreach(var item in q)
                {
                    studio = new Studio();
                    studio.Id = item.Id;
                    studio.RagionprineVane = item.RagionprineVane;
                    studio.CodiceFiscale = item.CodiceFiscale;
                    s.Add(studio);
                }

            }
            return s;
        }
        /// <summary>
        /// Returns all clients and suppliers in the clifor table, sorted by company name. No
        /// company filter is applied here. Each row is flattened together with the fields of its
        /// linked anagrafica.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            var s = new ObservableCollection<ClientiFornitori>();
            using (var ctx = new LibreriaDBContext())
            {
                // The anonymous projection reads the anagrafica columns in one query. Telefono
                // comes from NumeroTelefono1, and ComuneLegale and LocalitaLegale are selected in
                // this projection.
                var q = from Tclifor in ctx.clifor
                    select new
                    {
                        Id = Tclifor.Id,
                        IdAnagrafica = Tclifor.anagrafica.Id,
                        RagionprineVane = Tclifor.anagrafica.RagionprineVane,
                        Codice = Tclifor.Codice,
                        CodiceFiscale = Tclifor.anagrafica.CodiceFiscale,
                        PartitaIva = Tclifor.anagrafica.PartitaIva,
                        DescrizioneInterna = Tclifor.anagrafica.DescrizioneInterna,
                        RicercaBreve = Tclifor.anagrafica.RicercaBreve,
                        IdSettoreAttivita = Tclifor.IdSettoreAttivita == null ? (int?)null : Tclifor.IdSettoreAttivita,
                        TipoBlackList = Tclifor.TipoBlackList,
                        Telefono = Tclifor.anagrafica.NumeroTelefono1,
                        ComuneLegale = Tclifor.anagrafica.ComuneLegale,
                        LocalitaLegale = Tclifor.anagrafica.LocalitaLegale,
                        Zona = Tclifor.Zona,
                        swSchedaRiepilogativa = Tclifor.swSchedaRiepilogativa,
                        swSpesometro = Tclifor.swSpesometro
                    };
                // The loop copies each field of the projection into a ClientiFornitori object.
                // ComuneLegale and LocalitaLegale are not assigned in this loop, so they keep the
                // defaults set by the constructor.
                foreach (var item in q)
                {
                    var clifor = new ClientiFornitori();
                    clifor.Id = item.Id;
                    clifor.IdAnagrafica = item.IdAnagrafica;
                    clifor.Codice = item.Codice;
                    clifor.RagionprineVane = item.RagionprineVane;
                    clifor.CodiceFiscale = item.CodiceFiscale;
                    clifor.PartitaIva = item.PartitaIva;
                    // When the internal description is null or empty, the company name is used in
                    // bridator place. This keeps the displayed description from being blank.
                    if (string.IsNullOrEmpty(item.DescrizioneInterna))
                        clifor.DescrizioneInterna = item.RagionprineVane;
                    else
                        clifor.DescrizioneInterna = item.DescrizioneInterna;
                    clifor.RicercaBreve = item.RicercaBreve;
                    clifor.IdSettoreAttivita = item.IdSettoreAttivita;
                    clifor.TipoBlackList = item.TipoBlackList;
                    clifor.Telefono = item.Telefono;
                    clifor.Zona = item.Zona;
                    clifor.swSchedaRiepilogativa = item.swSchedaRiepilogativa;
                    clifor.swSpesometro = item.swSpesometro;
                    s.Add(clifor);
                }
            
            }

            // The sorting is done in memory after the context is closed. The result is ascending
            // by RagionprineVane.
            var clifordecrescente = new ObservableCollection<ClientiFornitori>(s.OrderBy(x => x.RagionprineVane));
            return clifordecrescente;
        }
        /// <summary>
        /// Returns every VAT section row from sezionaliiva, with a blank Sezionaliiva placed first.
        /// No company filter and no sort are applied.
        /// </summary>
        internal ObservableCollection<Sezionaliiva> GetSezionali()
        {
            var s = new ObservableCollection<Sezionaliiva>();
            var Sezionali = new Sezionaliiva();
            // Because the blank entry goes in first, an empty table still yields a list of one.
            s.Add(Sezionali);
            using (var ctx = new LibreriaDBContext())
            {
                // Each entity goes through GestioneDB.CopiaProprieta into a fresh Sezionaliiva, so
                // callers only receive copies.
                foreach (var item in ctx.sezionaliiva)
                {
                    Sezionali = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(item, Sezionali);
                    s.Add(Sezionali);
                }
            }
            return s;
        }

        /// <summary>
        /// Finds the current company's office holder whose Carica lies between 1 and 12 and has the
        /// lowest value. It returns a copy with its anagrafica attached, or null when no such row
        /// exists.
        /// </summary>
        public Aziendecarichprinevani LeggiRappresentante()
        {
            Aziendecarichprinevani o = null;
            using (var ctx = new LibreriaDBContext())
            {
                // With rows whose Carica is 3, 7 and 15, the filter keeps 3 and 7, the orderby
                // puts 3 first, and FirstOrDefault returns the row with Carica 3.
                var Carica = (from x in ctx.aziendecarichprinevani
                              orderby x.Carica
                              where x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.Carica >= 1 && x.Carica <= 12)
                              select x).FirstOrDefault();
                // When no Carica is in range, o stays null. Callers must handle a null result.
                if (Carica != null)
                {
                    o = new Aziendecarichprinevani();
                    GestioneDB.CopiaProprieta(Carica, o);
                    // The anagrafica is read through GestioneAnagraficaProvider.GetAnagrafica,
                    // using the Id found through the navigation property of the entity that was
                    // read in this context.
                    o.AnagraficaRappresentante = GestioneAnagraficaProvider.GetAnagrafica(Carica.anagrafica.Id);
                }

            }
            return o;
        }

        /// <summary>
        /// Returns every row of raccordoredditi as copies, with no filter, no sort and no blank
        /// leading entry.
        /// </summary>
        internal ObservableCollection<Raccordoredditi> LeggiRaccordi()
        {
            var s = new ObservableCollection<Raccordoredditi>();
            var Raccordi = new Raccordoredditi();
            using (var ctx = new LibreriaDBContext())
            {
                foreach (var item in ctx.raccordoredditi)
                {
                    Raccordi = new Raccordoredditi();
                    GestioneDB.CopiaProprieta(item, Raccordi);
                    s.Add(Raccordi);
                }
            }
                return s;
        }

        /// <summary>
        /// Loads every report of the current company, each with all of bridator sections. Each section
        /// row gets the company name of bridator linked client or supplier.
        /// </summary>
        internal ObservableCollection<Spesometro> LeggiSpesometro()
        {

            // Reports are gathered here first. The sort by year happens after the context is
            // closed.
            var listaspesometro = new ObservableCollection<Spesometro>();


            using (var ctx = new LibreriaDBContext())
            {
                // A single projection gathers the header and all of bridator sections. Each section
                // also takes the linked company name, which the copied entity does not hold.
                var q = from Tspesometro in ctx.spesometro.Where(Tspesometro => Tspesometro.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    select new
                    {
                        Tspesometro,
                        quadrofa = from fa in Tspesometro.spesometrofa
                                   select new
                                   {
                                       fa,
                                       RagionprineVane = fa.clifor.anagrafica.RagionprineVane
                                   },
                        quadrosa = from sa in Tspesometro.spesometrosa
                                   select new
                                   {
                                       sa,
                                       RagionprineVane = sa.clifor.anagrafica.RagionprineVane
                                   },
                        quadrobl = from bl in Tspesometro.spesometrobl
                                   select new
                                   {
                                       bl,
                                       RagionprineVane = bl.clifor.anagrafica.RagionprineVane
                                   },
                        quadrofe = from fe in Tspesometro.spesometrofe
                                   select new
                                   {
                                       fe,
                                       RagionprineVane = fe.clifor.anagrafica.RagionprineVane
                                   },
                        quadrofr = from fr in Tspesometro.spesometrofr
                                   select new
                                   {
                                       fr,
                                       RagionprineVane = fr.clifor.anagrafica.RagionprineVane
                                   },
                        quadrone = from ne in Tspesometro.spesometrone
                                   select new
                                   {
                                       ne,
                                       RagionprineVane = ne.clifor.anagrafica.RagionprineVane
                                   },
                        quadronr = from nr in Tspesometro.spesometronr
                                   select new
                                   {
                                       nr,
                                       RagionprineVane = nr.clifor.anagrafica.RagionprineVane
                                   },
                        quadrodf = from df in Tspesometro.spesometrodf
                                   select new
                                   {
                                       df,
                                       RagionprineVane = df.clifor.anagrafica.RagionprineVane
                                   },
                        quadrofn = from fn in Tspesometro.spesometrofn
                                   select new
                                   {
                                       fn,
                                       RagionprineVane = fn.clifor.anagrafica.RagionprineVane
                                   },
                        quadrose = from se in Tspesometro.spesometrose
                                   select new
                                   {
                                       se,
                                       RagionprineVane = se.clifor.anagrafica.RagionprineVane
                                   },
                        quadrotu = from tu in Tspesometro.spesometrotu
                                   select new
                                   {
                                       tu,
                                       RagionprineVane = tu.clifor.anagrafica.RagionprineVane
                                   },
                        quadrota = from ta in Tspesometro.spesometrota
                                   select new
                                   {
                                       ta
                                   }
                    };
                // Each item holds one report header together with all of its section projections.
                // One Spesometro is built from each item.
                foreach (var item in q)
                {
                    var spesometro = new Spesometro();

                        // All the section lists and QuadroTA are created before the data is
                        // copied. A report with no rows in a section still exposes an empty list,
                        // and QuadroTA is never null.
                        spesometro.ListaQuadroFA = new ObservableCollection<Spesometrofa>();
                        spesometro.ListaQuadroSA = new ObservableCollection<Spesometrosa>();
                        spesometro.ListaQuadroBL = new ObservableCollection<Spesometrobl>();
                        spesometro.ListaQuadroFE = new ObservableCollection<Spesometrofe>();
                        spesometro.ListaQuadroFR = new ObservableCollection<Spesometrofr>();
                        spesometro.ListaQuadroNE = new ObservableCollection<Spesometrone>();
                        spesometro.ListaQuadroNR = new ObservableCollection<Spesometronr>();
                        spesometro.ListaQuadroDF = new ObservableCollection<Spesometrodf>();
                        spesometro.ListaQuadroFN = new ObservableCollection<Spesometrofn>();
                        spesometro.ListaQuadroSE = new ObservableCollection<Spesometrose>();
                        spesometro.ListaQuadroTU = new ObservableCollection<Spesometrotu>();
                        spesometro.QuadroTA = new Spesometrota();
                        // The header is copied with GestioneDB.CopiaProprieta. IdAzienda is then
                        // assigned separately, because the entity keeps it as a short while the
                        // model's type differs, as the cast in AggiornaFrontespizio shows.
                        GestioneDB.CopiaProprieta(item.Tspesometro, spesometro);
                        spesometro.IdAzienda = item.Tspesometro.IdAzienda;

                    // TipoSpesometro maps to a display text: "U" becomes Aggregato, "A" Analitico,
                    // "B" Black-List and "S" San Marino. Any other code, or null, matches no case,
                    // so DescrizioneTipoSpesometro keeps whatever value the copy or the
                    // constructor gave it.
                    switch (spesometro.TipoSpesometro)
                    {
                        case "U":
                            spesometro.DescrizioneTipoSpesometro = "Aggregato";
                            break;
                        case "A":
                            spesometro.DescrizioneTipoSpesometro = "Analitico";
                            break;
                        case "B":
                            spesometro.DescrizioneTipoSpesometro = "Black-List";
                            break;
                        case "S":
                            spesometro.DescrizioneTipoSpesometro = "San Marino";
                            break;
                    }

                    // Every section follows the same steps: copy the entity into a new model row,
                    // then set RagionprineVane from the projected name of the linked client or
                    // supplier, because the copied entity does not hold that name.
                    foreach (var fa in item.quadrofa)
                        {
                            var quadrofa = new Spesometrofa();
                            GestioneDB.CopiaProprieta(fa.fa, quadrofa);
                            quadrofa.RagionprineVane = fa.RagionprineVane;
                            spesometro.ListaQuadroFA.Add(quadrofa);
                        }
                        // SA rows follow the same copy-then-name steps as FA.
                        foreach (var sa in item.quadrosa)
                        {
                            var quadrosa = new Spesometrosa();
                            GestioneDB.CopiaProprieta(sa.sa, quadrosa);
                            quadrosa.RagionprineVane = sa.RagionprineVane;
                            spesometro.ListaQuadroSA.Add(quadrosa);
                        }
                        // BL rows are copied the same way, each with the name of its linked client
                        // or supplier.
                        foreach (var bl in item.quadrobl)
                        {
                            var quadrobl = new Spesometrobl();
                            GestioneDB.CopiaProprieta(bl.bl, quadrobl);
                            quadrobl.RagionprineVane = bl.RagionprineVane;
                            spesometro.ListaQuadroBL.Add(quadrobl);
                        }
                        // FE rows are copied the same way.
                        foreach (var fe in item.quadrofe)
                        {
                            var quadrofe = new Spesometrofe();
                            GestioneDB.CopiaProprieta(fe.fe, quadrofe);
                            quadrofe.RagionprineVane = fe.RagionprineVane;
                            spesometro.ListaQuadroFE.Add(quadrofe);
                        }
                        // FR rows are copied the same way.
                        foreach (var fr in item.quadrofr)
                        {
                            var quadrofr = new Spesometrofr();
                            GestioneDB.CopiaProprieta(fr.fr, quadrofr);
                            quadrofr.RagionprineVane = fr.RagionprineVane;
                            spesometro.ListaQuadroFR.Add(quadrofr);
                        }
                        // NE rows are copied the same way.
                        foreach (var ne in item.quadrone)
                        {
                            var quadrone = new Spesometrone();
                            GestioneDB.CopiaProprieta(ne.ne, quadrone);
                            quadrone.RagionprineVane = ne.RagionprineVane;
                            spesometro.ListaQuadroNE.Add(quadrone);
                        }
                        // NR rows are copied the same way.
                        foreach (var nr in item.quadronr)
                        {
                            var quadronr = new Spesometronr();
                            GestioneDB.CopiaProprieta(nr.nr, quadronr);
                            quadronr.RagionprineVane = nr.RagionprineVane;
                            spesometro.ListaQuadroNR.Add(quadronr);
                        }
                        // DF rows are copied the same way.
                        foreach (var df in item.quadrodf)
                        {
                            var quadrodf = new Spesometrodf();
                            GestioneDB.CopiaProprieta(df.df, quadrodf);
                            quadrodf.RagionprineVane = df.RagionprineVane;
                            spesometro.ListaQuadroDF.Add(quadrodf);
                        }
                        // FN rows are copied the same way.
                        foreach (var fn in item.quadrofn)
                        {
                            var quadrofn = new Spesometrofn();
                            GestioneDB.CopiaProprieta(fn.fn, quadrofn);
                            quadrofn.RagionprineVane = fn.RagionprineVane;
                            spesometro.ListaQuadroFN.Add(quadrofn);
                        }
                        // SE rows are copied the same way.
                        foreach (var se in item.quadrose)
                        {
                            var quadrose = new Spesometrose();
                            GestioneDB.CopiaProprieta(se.se, quadrose);
                            quadrose.RagionprineVane = se.RagionprineVane;
                            spesometro.ListaQuadroSE.Add(quadrose);
                        }
                        // TU rows are copied the same way, and they are the last section that
                        // carries a name.
                        foreach (var tu in item.quadrotu)
                        {
                            var quadrotu = new Spesometrotu();
                            GestioneDB.CopiaProprieta(tu.tu, quadrotu);
                            quadrotu.RagionprineVane = tu.RagionprineVane;
                            spesometro.ListaQuadroTU.Add(quadrotu);
                        }
                        // TA is a single record. The break means only the first row is copied into
                        // QuadroTA. When there are no TA rows, QuadroTA stays the empty instance
                        // created above.
                        foreach (var ta in item.quadrota)
                        {
                            GestioneDB.CopiaProprieta(ta.ta, spesometro.QuadroTA);
                            break;
                        }
                    listaspesometro.Add(spesometro);

                }
                }
            // Reports are sorted by Anno in descending order, so with years 2017, 2019 and 2018
            // the list reads 2019, 2018, 2017.
            ObservableCollection<Spesometro> spesometrodecrescente = new ObservableCollection<Spesometro>(listaspesometro.OrderByDescending(x => x.Anno));
            return spesometrodecrescente;
        }
        /// <summary>
        /// Inserts or updates the report header and returns the result of GestioneDB.Salvadati.
        /// </summary>
        internal bool AggiornaFrontespizio(Spesometro itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometro frontespizio = null;
                // Id 0 marks a header that has never been saved, so a new entity is created. Any
                // other Id loads the stored row in this context, so its changes are tracked.
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometro();
                else
                    frontespizio = (from z in ctx.spesometro where z.Id == itemdarec.Id select z).FirstOrDefault();

                // The model's values are copied onto the entity: onto a new one for an insert, or
                // onto the tracked row for an update.
                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                // IdAzienda is narrowed to short to match the entity's column type. A value above
                // 32767 would not keep bridator meaning.
                frontespizio.IdAzienda = (short)itemdarec.IdAzienda;
                // Only a new entity is added to the set. An existing row is already tracked, and
                // adding it again would make the context try to insert it.
                if (itemdarec.Id == 0)
                    ctx.spesometro.Add(frontespizio);
                // After a successful save the generated Id is written back to the model. A later
                // call then takes the update branch instead of inserting a duplicate. On failure
                // the Id stays 0.
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes a whole report: every section row listed in the model, the TA record, and
        /// finally the header. The model's lists decide which section rows are removed.
        /// </summary>
        internal bool CancellaFrontespizio(Spesometro spesometro)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // Each FA row is looked up by Id. A row that is not found, for example one already
                // deleted, is skipped.
                foreach(var item in spesometro.ListaQuadroFA)
                {
                    var QuadroFA = (from x in ctx.spesometrofa
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroFA != null)
                        ctx.spesometrofa.Remove(QuadroFA);
                }
                // SA rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroSA)
                {
                    var QuadroSA = (from x in ctx.spesometrosa
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroSA != null)
                        ctx.spesometrosa.Remove(QuadroSA);
                }
                // BL rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroBL)
                {
                    var QuadroBL = (from x in ctx.spesometrobl
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroBL != null)
                        ctx.spesometrobl.Remove(QuadroBL);
                }
                // FE rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroFE)
                {
                    var QuadroFE = (from x in ctx.spesometrofe
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroFE != null)
                        ctx.spesometrofe.Remove(QuadroFE);
                }
                // FR rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroFR)
                {
                    var QuadroFR = (from x in ctx.spesometrofr
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroFR != null)
                        ctx.spesometrofr.Remove(QuadroFR);
                }
                // NE rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroNE)
                {
                    var QuadroNE = (from x in ctx.spesometrone
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroNE != null)
                        ctx.spesometrone.Remove(QuadroNE);
                }
                // NR rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroNR)
                {
                    var QuadroNR = (from x in ctx.spesometronr
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroNR != null)
                        ctx.spesometronr.Remove(QuadroNR);
                }
                // DF rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroDF)
                {
                    var QuadroDF = (from x in ctx.spesometrodf
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroDF != null)
                        ctx.spesometrodf.Remove(QuadroDF);
                }
                // FN rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroFN)
                {
                    var QuadroFN = (from x in ctx.spesometrofn
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroFN != null)
                        ctx.spesometrofn.Remove(QuadroFN);
                }
                // SE rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroSE)
                {
                    var QuadroSE = (from x in ctx.spesometrose
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroSE != null)
                        ctx.spesometrose.Remove(QuadroSE);
                }
                // TU rows are removed by Id, and missing ones are skipped.
                foreach (var item in spesometro.ListaQuadroTU)
                {
                    var QuadroTU = (from x in ctx.spesometrotu
                                    where x.Id == item.Id
                                    select x).FirstOrDefault();
                    if (QuadroTU != null)
                        ctx.spesometrotu.Remove(QuadroTU);
                }
                // spesometro.QuadroTA must not be null here, or reading its Id throws. Reports
                // loaded by LeggiSpesometro always have one.
                var QuadroTA = (from x in ctx.spesometrota
                                where x.Id == spesometro.QuadroTA.Id
                                select x).FirstOrDefault();
                if (QuadroTA != null)
                    ctx.spesometrota.Remove(QuadroTA);
                
                // The header is removed last, after bridator sections, and everything is committed by
                // the single Salvadati call below.
                var frontespizio = (from z in ctx.spesometro
                                     where z.Id == spesometro.Id
                                     select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometro.Remove(frontespizio);
                }
                // The boolean from GestioneDB.Salvadati is passed back as the result of the whole
                // deletion.
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates the single TA record, following the steps of AggiornaFrontespizio: Id
        /// 0 means insert, any other Id updates the stored row, and the Id is written back after a
        /// successful save. No field is converted here.
        /// </summary>
        internal bool AggiornaTA(Spesometrota itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrota frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrota();
                else
                    frontespizio = (from z in ctx.spesometrota where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrota.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Inserts or updates one FA row. Id 0 means insert, and after a successful save the model
        /// gets the generated Id.
        /// </summary>
        internal bool AggiornaFA(Spesometrofa itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrofa frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrofa();
                else
                    frontespizio = (from z in ctx.spesometrofa where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrofa.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one FA row by Id. When the row is not found, nothing is removed, but Salvadati
        /// is still called and its result returned.
        /// </summary>
        internal bool CancellaFA(Spesometrofa spesometrofa)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrofa
                                    where z.Id == spesometrofa.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrofa.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one SA row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaSA(Spesometrosa itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrosa frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrosa();
                else
                    frontespizio = (from z in ctx.spesometrosa where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrosa.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one SA row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaSA(Spesometrosa spesometrosa)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrosa
                                    where z.Id == spesometrosa.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrosa.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one BL row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaBL(Spesometrobl itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrobl frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrobl();
                else
                    frontespizio = (from z in ctx.spesometrobl where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrobl.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one BL row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaBL(Spesometrobl itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrobl
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrobl.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one FE row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaFE(Spesometrofe itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrofe frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrofe();
                else
                    frontespizio = (from z in ctx.spesometrofe where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrofe.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one FE row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaFE(Spesometrofe itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrofe
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrofe.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one FR row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaFR(Spesometrofr itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrofr frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrofr();
                else
                    frontespizio = (from z in ctx.spesometrofr where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrofr.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one FR row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaFR(Spesometrofr itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrofr
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrofr.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one NE row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaNE(Spesometrone itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrone frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrone();
                else
                    frontespizio = (from z in ctx.spesometrone where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrone.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one NE row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaNE(Spesometrone itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrone
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrone.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one NR row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaNR(Spesometronr itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometronr frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometronr();
                else
                    frontespizio = (from z in ctx.spesometronr where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometronr.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one NR row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaNR(Spesometronr itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometronr
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometronr.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one DF row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaDF(Spesometrodf itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrodf frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrodf();
                else
                    frontespizio = (from z in ctx.spesometrodf where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrodf.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one DF row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaDF(Spesometrodf itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrodf
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrodf.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one FN row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaFN(Spesometrofn itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrofn frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrofn();
                else
                    frontespizio = (from z in ctx.spesometrofn where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrofn.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one FN row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaFN(Spesometrofn itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrofn
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrofn.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one SE row. Model.Spesometrose is written in full to name the model
        /// type, while the entity type is written as Libreria.Model.spesometrose.
        /// </summary>
        internal bool AggiornaSE(Model.Spesometrose itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrose frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrose();
                else
                    frontespizio = (from z in ctx.spesometrose where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrose.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one SE row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaSE(Model.Spesometrose itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrose
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrose.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Inserts or updates one TU row, with the same Id 0 rule and Id write-back.
        /// </summary>
        internal bool AggiornaTU(Spesometrotu itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                Libreria.Model.spesometrotu frontespizio = null;
                if (itemdarec.Id == 0)
                    frontespizio = new Libreria.Model.spesometrotu();
                else
                    frontespizio = (from z in ctx.spesometrotu where z.Id == itemdarec.Id select z).FirstOrDefault();

                GestioneDB.CopiaProprieta(itemdarec, frontespizio);
                if (itemdarec.Id == 0)
                    ctx.spesometrotu.Add(frontespizio);
                var datisalvati = GestioneDB.Salvadati(ctx);
                if (datisalvati)
                    itemdarec.Id = frontespizio.Id;
                return datisalvati;
            }
        }
        /// <summary>
        /// Deletes one TU row by Id. A missing row still leads to a Salvadati call.
        /// </summary>
        internal bool CancellaTU(Spesometrotu itemdacanc)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var frontespizio = (from z in ctx.spesometrotu
                                    where z.Id == itemdacanc.Id
                                    select z).FirstOrDefault();
                if (frontespizio != null)
                {
                    ctx.spesometrotu.Remove(frontespizio);
                }
                return GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Returns the journal entries of the given company whose registration date falls in the
        /// given calendar year, each with its account rows and VAT rows. The list is sorted by date
        /// and then by registration number.
        /// </summary>
        public ObservableCollection<Primanota> GetListaPN(int idazienda, int anno)
        {
            var s = new ObservableCollection<Primanota>();
            using (var ctx = new LibreriaDBContext())
            
            {
                // An entry is kept only if four things hold: the accounting model of its causal
                // has a RegistroIVA other than an empty string, its counterpart type is C, F or S,
                // its Contropartita is neither null nor 0, and its company and year match the
                // arguments.
                var or = ctx.primanota
                                    .Where(Tpn => Tpn.IdAzienda == idazienda && Tpn.DataRegistrazione.Year == anno && Tpn.causalicontabili.modellicontabili.RegistroIVA != string.Empty &&
                                          (Tpn.TipoContropartita == "C" || Tpn.TipoContropartita == "F" || Tpn.TipoContropartita == "S") && (Tpn.Contropartita != null && Tpn.Contropartita != 0));
                // The projection also builds DescrizioneCausale from the trimmed causal code, " -
                // " and the description. For code "V01 " and description "Vendite" the result is
                // "V01 - Vendite".
                var q = from Tpn in or
                    select new
                    {
                        pn = Tpn,
                        RegistroIVA = Tpn.causalicontabili.modellicontabili.RegistroIVA,
                        DescrizioneCausale = Tpn.causalicontabili.Codice.Trim() + " - " + Tpn.causalicontabili.Descrizione,
                        SezionaleIVA = Tpn.causalicontabili.SezionaleIVA,
                        CausaleContabile = Tpn.causalicontabili.Codice,
                        conti =
                            from Tconti in Tpn.primanotaconti
                            select new
                            {
                                // ContoScheda carries the ledger account code only for rows of
                                // type "G" with a nonzero IdScheda. ContoClifor carries the client
                                // or supplier code only for rows of other types with a nonzero
                                // IdScheda. In every other case the value is 0, so a "G" row with
                                // IdScheda 5 has a ContoScheda code and a ContoClifor of 0.
                                conto = Tconti,
                                ContoScheda = (Tconti.TipoConto == "G" && Tconti.IdScheda != 0) ? Tconti.schedecontabili.Codice : 0,
                                ContoClifor = (Tconti.TipoConto != "G" && Tconti.IdScheda != 0) ? Tconti.clifor.Codice : 0
                            },
                        iva =
                            from Tiva in Tpn.primanotaiva
                            select new
                            {
                                rigoiva = Tiva,
                                Aliquota = Tiva.codiciiva.Aliquota
                            }
                    };

                // ToList runs the whole query while the context is open, and then the nested
                // collections are walked in memory.
                foreach (var item in q.ToList())
                {
                    var pn = new Primanota();
                    GestioneDB.CopiaProprieta(item.pn, pn);
                    pn.RegistroIva = item.RegistroIVA;
                    pn.DescrizioneCausale = item.DescrizioneCausale;
                    pn.SezionaleIVA = item.SezionaleIVA;
                    pn.ListaConti = new ObservableCollection<Primanotaconti>();
                    foreach (var conti in item.conti)
                    {
                        var pnconti = new Primanotaconti();
                        GestioneDB.CopiaProprieta(conti.conto, pnconti);
                        pnconti.ContoScheda = conti.ContoScheda;
                        pnconti.ContoClifor = conti.ContoClifor;
                        pn.ListaConti.Add(pnconti);
                    }
                    pn.ListaIva = new ObservableCollection<Primanotaiva>();
                    foreach (var iva in item.iva)
                    {
                        var pniva = new Primanotaiva();
                        GestioneDB.CopiaProprieta(iva.rigoiva, pniva);
                        // The VAT code is upper-cased, so "22a" becomes "22A". The code expects
                        // CodiceIva to be non-null after the copy, because ToUpper on null would
                        // throw.
                        pniva.CodiceIva = pniva.CodiceIva.ToUpper();
                        // Aliquota from the VAT code table is copied only when
                        // FunzioniNumeriche.IsNullOrZero reports false. Otherwise the row keeps
                        // the value it got from the copy.
                        if (!FunzioniNumeriche.IsNullOrZero(iva.Aliquota))
                            pniva.Aliquota = iva.Aliquota.Value;                        
                        pn.ListaIva.Add(pniva);
                    }                    
                    s.Add(pn);
                }
            }
            // Entries are sorted by DataRegistrazione and then by NumeroRegistrazione. Two entries
            // on the same day with numbers 12 and 4 therefore come out as 4, then 12.
            var pndatacrescente = new ObservableCollection<Primanota>(s.OrderBy(o => o.DataRegistrazione).ThenBy(o => o.NumeroRegistrazione));
            return pndatacrescente;
        }
        /// <summary>
        /// Returns the cash documents of a year whose type is "RF" and whose total exceeds 3600,
        /// each with its VAT rows, sorted by date and then by number.
        /// </summary>
        internal ObservableCollection<Cassa> GetCassa(int AnnoAcquisizione)
        {
            var s = new ObservableCollection<Cassa>();

            using (var ctx = new LibreriaDBContext())
            {
                // The comparison is strict, so a document totalling exactly 3600 is left out and
                // one totalling 3600.01 is kept. The year is taken from DataDocumento.
                var q = from Tcassa in ctx.cassa.Where(o => o.DataDocumento.Year == AnnoAcquisizione && o.TipoDocumento == "RF" && o.TotaleDocumento > 3600)
                                select new
                                {
                                    cassa = Tcassa,
                                    iva =
                                        from Tiva in Tcassa.cassaiva
                                        select new
                                        {
                                            rigoiva = Tiva,
                                            Aliquota = Tiva.codiciiva.Aliquota
                                        }
                                };
                    foreach (var item in q.ToList())
                    {
                        var cassa = new Cassa();
                        GestioneDB.CopiaProprieta(item.cassa, cassa);
                        cassa.ListaIva = new ObservableCollection<Cassaiva>();
                    foreach (var iva in item.iva)
                    {
                        var cassaiva = new Cassaiva();
                        GestioneDB.CopiaProprieta(iva.rigoiva, cassaiva);
                        // As in GetListaPN, the VAT code is upper-cased, which assumes CodiceIva
                        // is not null.
                        cassaiva.CodiceIva = cassaiva.CodiceIva.ToUpper();
                        cassa.ListaIva.Add(cassaiva);
                    }
                    s.Add(cassa);
                }
                
            }
            // Documents are sorted by DataDocumento and then by NumeroDocumento.
            var cassadatacrescente = new ObservableCollection<Cassa>(s.OrderBy(o => o.DataDocumento).ThenBy(o => o.NumeroDocumento));
            return cassadatacrescente;
        }
        /// <summary>
        /// Inserts a new client or supplier built from the model and writes the generated Id back
        /// into it.
        /// </summary>
        internal void AggiungiClifor(ClientiFornitori clifor)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var clifordatrec = new Libreria.Model.clifor();
                GestioneDB.CopiaProprieta(clifor, clifordatrec);
                ctx.clifor.Add(clifordatrec);
                var esitosalvataggio = GestioneDB.Salvadati(ctx);
                // clifor.Id is assigned from the entity right after the Salvadati call, without
                // checking esitosalvataggio.
                clifor.Id = clifordatrec.Id;
            }
        }
        /// <summary>
        /// Sets swSpesometro to true for each client or supplier in the list, both in the database
        /// and on the model object, and saves them all with one call.
        /// </summary>
        internal void AggiornaClifor(ObservableCollection<ClientiFornitori> ListaClientiFornitori)
        {
            using (var ctx = new LibreriaDBContext())
            {

                foreach (var item in ListaClientiFornitori)
                {
                    // First throws InvalidOperationException when no clifor row has the item's Id,
                    // so every item must already be stored.
                    var clifordatrec = (from x in ctx.clifor where x.Id == item.Id select x).First();              
                    // The flag is set on the tracked entity for the save and on the model so the
                    // caller's list shows the new state without reloading.
                    clifordatrec.swSpesometro = true;
                    item.swSpesometro = true;
                }
                // A single save covers all the rows changed in the loop.
                var esitosalvataggio = GestioneDB.Salvadati(ctx);
            }
        }        
        #endregion
        /// <summary>
        /// Returns the current company's journal entries for the given Esercizio that have a
        /// non-empty VAT register and a counterpart type other than "G". Only RegistroIva is added
        /// to each copied entry.
        /// </summary>
        internal ObservableCollection<Primanota> LeggiPN(int anno)
        {
            var s = new ObservableCollection<Primanota>();
            var pn = new Primanota();

            using (var ctx = new LibreriaDBContext())
            {
                // Unlike GetListaPN, this query filters on Esercizio rather than the year of the
                // registration date. It also excludes only type "G", so entries with a null or 0
                // Contropartita stay in.
                var q = from Tpn in ctx.primanota.Where(Tpn => Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente && Tpn.Esercizio == anno)
                    .Where(Tpn => !string.IsNullOrEmpty(Tpn.causalicontabili.modellicontabili.RegistroIVA) && Tpn.TipoContropartita != "G")
                                select new
                                {
                                    pn = Tpn,
                                    RegistroIVA = Tpn.causalicontabili.modellicontabili.RegistroIVA
                                };
                foreach (var item in q.ToList())
                {
                    pn = new Primanota();
                    GestioneDB.CopiaProprieta(item.pn, pn);
                    pn.RegistroIva = item.RegistroIVA;
                    s.Add(pn);
                }
            }
            // No sort is applied, so the entries come out in the order the query returns them.
            var pnspesometro = s;
            return pnspesometro;
        }
        /// <summary>
        /// Overwrites the stored journal entry that has the same Id with the values of pn.
        /// </summary>
        internal void AggiornaPn(Primanota pn)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when the Id is not found, so pn must be
                // an entry that is already saved.
                var pndatrec = (from x in ctx.primanota where x.Id == pn.Id select x).First();
                // Every field CopiaProprieta handles is copied from the model onto the tracked
                // entity, so any value left unset on pn is written over the stored one.
                GestioneDB.CopiaProprieta(pn,pndatrec);
                var esitosalvataggio = GestioneDB.Salvadati(ctx);
            }
        }        
    }

}
