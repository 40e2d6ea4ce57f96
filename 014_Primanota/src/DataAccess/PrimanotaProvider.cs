/*
 * Loads and saves the data behind the journal-entry screens. Every method opens its own
 * short-lived LibreriaDBContext, or a LibreriaFilesContext for the Intrastat reference tables. It
 * reads rows with LINQ or raw SQL and copies them into model objects through
 * GestioneDB.CopiaProprieta, usually returning ObservableCollections. Writes share one pattern: an
 * Id of 0 inserts a new row, any other Id loads the existing row, the model's values are copied
 * onto it, and the generated Id is written back after a successful save. Several loaders filter on
 * the static InfoGlobali.IdAziendaCorrente instead of a parameter, so that value must be set
 * before they are called. The class keeps no state between calls.
 */
using Controlli;
using FatturazioneElettronica.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using Primanota.Model;

namespace Primanota.DataAccess
{
    /// <summary>
    /// Has no fields, so instances are interchangeable. Results are model copies built from the
    /// rows, not the tracked entities, which are discarded when each context is disposed.
    /// </summary>
    public class PrimanotaProvider
    {
        public PrimanotaProvider()
        {
        }

        /// <summary>
        /// Builds one Aziende from the company row joined to its registry row, taking the name, VAT
        /// number and tax code from the registry. Returns null when no company has that Id, so
        /// callers must check the result before using it.
        /// </summary>
        public Aziende GetAzienda(int idazienda)
        {
            Aziende aziendaesercizio = null!;

            using (LibreriaDBContext DNROCc = new())
            {
                IQueryable<aziende> aziendes = DNROCc.aziende;
                IQueryable<anagrafica> anags = DNROCc.anagrafica;

                // This is an inner join on IdAnagrafica, so a company without a matching registry
                // row gives no result. The projection reads the registry through the navigation
                // property, which refers to the same row the join condition matched.
                var valori = aziendes.Join(anags, TAzienda => TAzienda.IdAnagrafica, anagrafica =>
                               anagrafica.Id, (TAzienda, anagrafica) => new { TAzienda, anagrafica }).Where(x => x.TAzienda.Id == idazienda).
                               Select(h => new { azienda = h.TAzienda, anagrafica = h.TAzienda.anagrafica }).ToList();
                // The filter is on the primary key, so at most one row is expected; FirstOrDefault
                // yields null when the list is empty.
                var valoreaz = valori.FirstOrDefault();
                if (valoreaz != null)
                {
                    aziendaesercizio = new Aziende
                    {
                        Id = valoreaz.azienda.Id,
                        Codice = valoreaz.azienda.Codice,
                        IdAnagrafica = valoreaz.anagrafica.Id,
                        PartitaIva = valoreaz.anagrafica.PartitaIva,
                        RagionprineVane = valoreaz.anagrafica.RagionprineVane,
                        CodiceFiscale = valoreaz.anagrafica.CodiceFiscale,
                        EsercizioCorrente = valoreaz.azienda.EsercizioCorrente,
                        StudioInizioRapporto = valoreaz.azienda.StudioInizioRapporto,
                        StudioFineRapporto = valoreaz.azienda.StudioFineRapporto,
                        StatoSocieta = valoreaz.azienda.StatoSocieta,
                        PeriodoContabilitaInizio = valoreaz.azienda.PeriodoContabilitaInizio,
                        PeriodoContabilitaFine = valoreaz.azienda.PeriodoContabilitaFine,
                        StrutturaBilancio = valoreaz.azienda.StrutturaBilancio,
                        IdStudio = valoreaz.azienda.Studio
                    };
                }
            }

            return aziendaesercizio;
        }

        /// <summary>
        /// Loads the accounting activities of the company in InfoGlobali.IdAziendaCorrente, each
        /// with its yearly data rows. The aziendacorrente argument only supplies EsercizioCorrente
        /// for UltimoBollato; it does not choose the company.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(Aziende aziendacorrente)
        {
            ObservableCollection<Aziendeattivita> listaentity = new();
            Aziendeattivita nuovaentity = new();

            using LibreriaDBContext DNROCc = new();
            // An activity is excluded only when swAttivitaNoContabile is true; rows where it is
            // null or false both count as accounting activities.
            IQueryable<aziendeattivita> aziendeattiv = DNROCc.aziendeattivita.Where(Tattivita => Tattivita.IdAziende == InfoGlobali.IdAziendaCorrente && (Tattivita.swAttivitaNoContabile == null || Tattivita.swAttivitaNoContabile == false));

            // The nested ToList in the projection makes EF Core fetch each activity's yearly rows
            // together with the activity, so the loop below issues no further activity queries.
            var listavalori = aziendeattiv.Select(Tattivita => new { attivita = Tattivita, DatiAnno = DNROCc.aziendeattivitadatiannuali.Where(TDatiAnno => TDatiAnno.IdAttivita == Tattivita.Id).ToList() }).ToList();
            foreach (var x in listavalori)
            {
                nuovaentity = new Aziendeattivita
                {
                    Id = x.attivita.Id,
                    Codice = x.attivita.Codice,
                    Descrizione = x.attivita.Descrizione,
                    DataInizioAttivita = x.attivita.DataInizioAttivita,
                    DataFineAttivita = x.attivita.DataFineAttivita,
                    CespitiGruppo = x.attivita.CespitiGruppo,
                    CespitiSpecie = x.attivita.CespitiSpecie,
                    ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>()
                };

                foreach (var y in x.DatiAnno)
                {
                    Aziendeattivitadatiannuali anno = new();
                    GestioneDB.CopiaProprieta(y, anno);
                    // The argument depends only on the company's current year, so every yearly row
                    // of every activity gets the same value. If EsercizioCorrente is null, reading
                    // .Value throws InvalidOperationException.
                    anno.UltimoBollato = MovimentiProvider.GetUltimoBollato(aziendacorrente.EsercizioCorrente!.Value);
                    nuovaentity.ListaEsercizi!.Add(anno);
                }

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns the job orders whose contract belongs to the current company. The list always
        /// starts with one empty element, so it has at least one entry even when no job order
        /// matches.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Aziendeappaltocommessa> listaentity = new();
            Aziendeappaltocommessa nuovaentity = new();
            listaentity.Add(nuovaentity);
            using LibreriaDBContext DNROCc = new();
            IQueryable<aziendeappaltocommessa> aziendeattiv = DNROCc.aziendeappaltocommessa;
            IQueryable<aziendeappalto> aziendeapp = DNROCc.aziendeappalto;
            // Joins each job order to its contract on IdAziendaAppalto; the company filter is
            // applied to the contract, because that is where IdAzienda is read from.
            var listavalori = aziendeattiv.Join(aziendeapp, Tcommessa => Tcommessa.IdAziendaAppalto, Tpappalto => Tpappalto.Id,
                     (Tcommessa, Tpappalto) => new { Tcommessa, Tpappalto }).Where(h => h.Tpappalto.IdAzienda == InfoGlobali.IdAziendaCorrente).
                     Select(h => new { commessa = h.Tcommessa }).ToList();
            foreach (var x in listavalori)
            {
                nuovaentity = new Aziendeappaltocommessa();

                GestioneDB.CopiaProprieta(x.commessa, nuovaentity);

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns the current company's sites, preceded by one empty element, so the list is never
        /// empty.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Aziendecantieri> listaentity = new();
            Aziendecantieri nuovaentity = new();
            listaentity.Add(nuovaentity);
            using LibreriaDBContext DNROCc = new();

            // The query is enumerated directly and streams rows while the context is still open;
            // it must not be used after the using block ends.
            foreach (var x in DNROCc.aziendecantieri.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
            {
                nuovaentity = new Aziendecantieri();

                GestioneDB.CopiaProprieta(x, nuovaentity);

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns every cost centre, with no company filter, preceded by one empty element.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> listaentity = new();
            Centricosto nuovaentity = new();
            listaentity.Add(nuovaentity);

            using LibreriaDBContext DNROCc = new();
            foreach (var c in DNROCc.centricosto)
            {
                nuovaentity = new Centricosto();
                GestioneDB.CopiaProprieta(c, nuovaentity);

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns every payment type, preceded by one empty Tipipagamenti, so the first entry is
        /// always blank.
        /// </summary>
        public ObservableCollection<Tipipagamenti> GetCondizioniPagamento()
        {
            ObservableCollection<Tipipagamenti> nuovalista = new();
            nuovalista.Clear();
            nuovalista.Add(new Tipipagamenti());

            using LibreriaDBContext DNROCc = new();
            foreach (var c in DNROCc.tipipagamenti)
            {
                Tipipagamenti nuovoelem = new();
                GestioneDB.CopiaProprieta(c, nuovoelem);

                nuovalista.Add(nuovoelem);
            }

            return nuovalista;
        }

        #region Tabelle varie
        /// <summary>
        /// Maps every business sector into the generic Tabelle shape of Id, code and description.
        /// </summary>
        internal ObservableCollection<Tabelle> LeggiSettoriAttivita()
        {
            ObservableCollection<Tabelle> listaentity = new();
            using LibreriaDBContext DNROCc = new();
            {
                foreach (settoriattivita c in DNROCc.settoriattivita)
                {
                    Tabelle nuovoelem = new();
                    nuovoelem.Id = (int)c.Id;
                    nuovoelem.Codice = c.Codice;
                    nuovoelem.Descrizione = c.Descrizione;

                    // Only a true flag marks the entry; null or false leave Selezionato at its
                    // default value.
                    if (c.swPredefinito == true)
                        nuovoelem.Selezionato = true;

                    listaentity.Add(nuovoelem);
                }
            }

            return listaentity;
        }

        /// <summary>
        /// Copies every asset group into a model object; there is no filter or ordering.
        /// </summary>
        internal ObservableCollection<Cespitigruppi> LeggiCespitiGruppi()
        {
            ObservableCollection<Cespitigruppi> listaentity = new();
            using LibreriaDBContext DNROCc = new();
            IQueryable<cespitigruppi> clifors = DNROCc.cespitigruppi;

            var listavalori = clifors.Select(Tgruppi => new
            {
                gruppo = Tgruppi,
            }).ToList();
            foreach (var x in listavalori)
            {
                Cespitigruppi nuovaentity = new();
                GestioneDB.CopiaProprieta(x.gruppo , nuovaentity);

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }
        /// <summary>
        /// Loads every asset item with its depreciation coefficients, fetched per item through the
        /// nested query.
        /// </summary>
        internal ObservableCollection<Cespitivoci> LeggiCespitiVoci()
        {
            ObservableCollection<Cespitivoci> listaentity = new();
            using LibreriaDBContext DNROCc = new();
            IQueryable<cespitivoci> voci = DNROCc.cespitivoci;

            var listavaori = voci.Select(
                Tvoci => new
                {
                    voce = Tvoci,
                    coefficienti = DNROCc.cespiticoefficienti.Where(Tcoeff => Tcoeff.IdVoce == Tvoci.Id).ToList()
                }).ToList();
            foreach (var x in listavaori)
            {
                Cespitivoci nuovaentity = new();
                GestioneDB.CopiaProprieta(x.voce, nuovaentity);

                nuovaentity.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>();
                foreach (var y in x.coefficienti)
                {
                    Cespiticoefficienti anno = new();
                    GestioneDB.CopiaProprieta(y, anno);

                    nuovaentity.ListaCoefficienti.Add(anno);
                }
                // ObservableCollection cannot be sorted in place, so a new sorted collection
                // replaces the one filled above. For example, years 2019, 2021, 2020 become 2021,
                // 2020, 2019, putting the newest coefficient first.
                nuovaentity.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>(nuovaentity.ListaCoefficienti.OrderByDescending(a => a.Anno));

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }
        /// <summary>
        /// Copies every asset link row into a model object, with no filter or ordering.
        /// </summary>
        internal ObservableCollection<Cespitiraccordi> LeggiCespitiRaccordi()
        {
            ObservableCollection<Cespitiraccordi> listaentity = new();
            using LibreriaDBContext DNROCc = new();
            IQueryable<cespitiraccordi> clifors = DNROCc.cespitiraccordi;

            var listavalori = clifors.Select(Tracc => new
            {
                raccordo = Tracc,
            }).ToList();
            foreach (var x in listavalori)
            {
                Cespitiraccordi nuovaentity = new();
                GestioneDB.CopiaProprieta(x.raccordo, nuovaentity);

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }
        #endregion

        /// <summary>
        /// Returns the entries of listaSottoconti that the company's journal rows actually post to.
        /// The returned objects are the same instances found in the given list, not copies.
        /// </summary>
        internal ObservableCollection<Pianoconti> RicercaSottocontiUsati(ObservableCollection<Pianoconti> listaSottoconti, int idazienda)
        {

            ObservableCollection<Pianoconti> entities = new();
            string txt;
            Pianoconti lia;

            using var ZENRELORCco = new LibreriaDBContext();
            {
                // Raw SQL gets the distinct IdScheda values from journal rows of type 'G' with a
                // non-zero IdScheda. The company Id is passed as a parameter rather than pasted
                // into the text.
                txt = "select distinct(IdScheda) from primanotaconti ";
                txt = $"{txt}inner join primanota on primanota.Id = primanotaconti.IdPrimaNota ";
                txt = $"{txt}where IdAzienda = @idazienda and TipoConto = 'G' and IdScheda != 0 ";
                using var cmdlist = ZENRELORCco.Database.GetDbConnection().CreateCommand();
                {
                    cmdlist.CommandText = txt;
                    cmdlist.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));
                    // The command runs on the raw DbConnection, so the connection must be opened
                    // explicitly; EF Core does not open it for a command it did not create.
                    ZENRELORCco.Database.OpenConnection();
                    using (var reader = cmdlist.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            int intidscheda = (int)reader["IdScheda"];
                            // First throws InvalidOperationException when a used IdScheda has no
                            // matching IdSchedeContabili in the given list. The result follows the
                            // reader's order, which is unspecified because the query has no ORDER
                            // BY.
                            lia = listaSottoconti.First(x => x.IdSchedeContabili == intidscheda);
                            entities.Add(lia);
                        }
                        reader.Close();
                    }
                }
            }

            return entities;
        }

        internal void AggiornaRigoConto(int idpn, int rigo, int segno)
        {
            using LibreriaDBContext DNROCc = new();
            // The rows come from a tracking query, so changing Rigo on them is enough for
            // Salvadati to write the new values.
            ObservableCollection<primanotaconti> righe = new(DNROCc.primanotaconti.Where(x => x.IdPrimaNota == idpn));

            foreach (primanotaconti riga in righe.Where(x => x.Rigo >= rigo))
            {
                riga.Rigo += segno;
            }

            GestioneDB.Salvadati(DNROCc);
        }

        #region tributi
        /// <summary>
        /// Reads the tax record that originates from journal entry idprimanota, where Provenienza
        /// is 'C', together with its usage rows. When there is none, it returns a new empty Tributi
        /// with an empty Utilizzo list, never null.
        /// </summary>
        internal Tributi GetTributo(int idprimanota)
        {
            Tributi tributo = new();
            tributo.Utilizzo = new ObservableCollection<Tributiutilizzo>();

            using LibreriaDBContext DNROCc = new();
            IQueryable<tributi> dati = DNROCc.tributi.Where(Ttributo => Ttributo.IdProvenienza == idprimanota && Ttributo.Provenienza == "C");

            var listavalori = dati.Select(Ttributo => new { Ttributo, utilizzo = DNROCc.tributiutilizzo.Where(Tutilizzo => Tutilizzo.IdTributi == Ttributo.Id).ToList() }).ToList();
            foreach (var x in listavalori)
            {
                GestioneDB.CopiaProprieta(x.Ttributo, tributo);

                // Recreated here so the list holds only the usage rows of the record just copied.
                tributo.Utilizzo = new ObservableCollection<Tributiutilizzo>();
                foreach (var y in x.utilizzo)
                {
                    Tributiutilizzo utilizzo = new();
                    GestioneDB.CopiaProprieta(y, utilizzo);

                    tributo.Utilizzo.Add(utilizzo);
                }

                // Only the first matching record is used. The query has no ORDER BY, so if several
                // match, which one comes first is unspecified.
                break;
            }

            return tributo;
        }

        /// <summary>
        /// Inserts the record when Id is 0, otherwise updates the stored row with that Id. The save
        /// result is not returned; only the Id tells the caller that an insert succeeded.
        /// </summary>
        internal void AggiornaTributo(Tributi itemdarec)
        {
            using LibreriaDBContext DNROCc = new();
            tributi? entity = null;

            if (itemdarec.Id == 0)
                entity = new tributi();
            else
                entity = DNROCc.tributi.FirstOrDefault(z => z.Id == itemdarec.Id);

            GestioneDB.CopiaProprieta(itemdarec, entity!);

            // Only a new entity needs Add; an existing one is already tracked by the query above,
            // so the copied values are saved as an update.
            if (itemdarec.Id == 0)
                DNROCc.tributi.Add(entity!);

            bool rs = GestioneDB.Salvadati(DNROCc);
            if (rs)
                itemdarec.Id = entity!.Id;
        }
        #endregion

        #region cespiti
        /// <summary>
        /// Loads the assets linked to journal entry idpriman, each with its movements ordered by
        /// DataMovimento, oldest first.
        /// </summary>
        internal ObservableCollection<Cespitianagrafica> LeggiCespiti(int idpriman)
        {
            ObservableCollection<Cespitianagrafica> listaentity = new();
            Cespitianagrafica nuovaentity;

            using LibreriaDBContext DNROCc = new();
            IQueryable<cespitianagrafica> dati = DNROCc.cespitianagrafica.Where(Tcespite => Tcespite.IdPrimaNota == idpriman);

            var listavalori = dati.Select(Tcespite => new { cespite = Tcespite, movimenti = DNROCc.cespitimovimenti.Where(Tmovimenti => Tmovimenti.IdCespite == Tcespite.Id).ToList() }).ToList();
            foreach (var x in listavalori)
            {
                nuovaentity = new Cespitianagrafica();
                nuovaentity.ListaMovimenti = new ObservableCollection<Cespitimovimenti>();

                GestioneDB.CopiaProprieta(x.cespite, nuovaentity);

                foreach (var y in x.movimenti)
                {
                    Cespitimovimenti movimento = new();
                    GestioneDB.CopiaProprieta(y, movimento);

                    nuovaentity.ListaMovimenti.Add(movimento);
                }

                // Rebuilds the collection in date order; for example, movements dated in March,
                // January and June come back as January, March, June.
                nuovaentity.ListaMovimenti = new ObservableCollection<Cespitimovimenti>(nuovaentity.ListaMovimenti.OrderBy(d => d.DataMovimento));

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Same loading as LeggiCespiti, but selects assets by IdAttivita instead of by journal
        /// entry.
        /// </summary>
        public ObservableCollection<Cespitianagrafica> LeggiCespitiAttivita(int idattivita)
        {
            ObservableCollection<Cespitianagrafica> listaentity = new();
            Cespitianagrafica nuovaentity;

            using LibreriaDBContext DNROCc = new();
            IQueryable<cespitianagrafica> dati = DNROCc.cespitianagrafica.Where(Tcespite => Tcespite.IdAttivita == idattivita);

            var listavalori = dati.Select(Tcespite => new { cespite = Tcespite, movimenti = DNROCc.cespitimovimenti.Where(Tmovimenti => Tmovimenti.IdCespite == Tcespite.Id).ToList() }).ToList();
            foreach (var x in listavalori)
            {
                nuovaentity = new Cespitianagrafica();
                nuovaentity.ListaMovimenti = new ObservableCollection<Cespitimovimenti>();

                GestioneDB.CopiaProprieta(x.cespite, nuovaentity);

                foreach (var y in x.movimenti)
                {
                    Cespitimovimenti movimento = new();
                    GestioneDB.CopiaProprieta(y, movimento);

                    nuovaentity.ListaMovimenti.Add(movimento);
                }

                nuovaentity.ListaMovimenti = new ObservableCollection<Cespitimovimenti>(nuovaentity.ListaMovimenti.OrderBy(d => d.DataMovimento));

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns false when saving fails; a new asset gets bridator generated Id only on success.
        /// </summary>
        internal bool AggiornaCespite(Cespitianagrafica itemdarec)
        {
            using LibreriaDBContext DNROCc = new();
            // An Id of 0 means a new asset; otherwise the tracked row with that Id is loaded so
            // the copy below updates it.
            cespitianagrafica? entity = null;

            if (itemdarec.Id == 0)
                entity = new cespitianagrafica();
            else
                entity = DNROCc.cespitianagrafica.FirstOrDefault(z => z.Id == itemdarec.Id)!;

            GestioneDB.CopiaProprieta(itemdarec, entity!);

            if (itemdarec.Id == 0)
                DNROCc.cespitianagrafica.Add(entity!);

            bool rs = GestioneDB.Salvadati(DNROCc);
            if (rs)
                itemdarec.Id = entity!.Id;

            return rs;
        }

        /// <summary>
        /// Inserts or updates one asset movement in the same way as AggiornaCespite. It returns the
        /// save result and writes the new Id back only when the save succeeds.
        /// </summary>
        internal bool AggiornaCespiteMovimento(Cespitimovimenti itemdarec)
        {
            using LibreriaDBContext DNROCc = new();
            cespitimovimenti? entity = null;

            if (itemdarec.Id == 0)
                entity = new cespitimovimenti();
            else
                entity = DNROCc.cespitimovimenti.FirstOrDefault(z => z.Id == itemdarec.Id);

            GestioneDB.CopiaProprieta(itemdarec, entity!);

            if (itemdarec.Id == 0)
                DNROCc.cespitimovimenti.Add(entity!);

            bool rs = GestioneDB.Salvadati(DNROCc);
            if (rs)
                itemdarec.Id = entity!.Id;

            return rs;
        }

        /// <summary>
        /// When no movement has that Id, nothing is removed, but Salvadati is still called and its
        /// result is returned.
        /// </summary>
        internal bool CancellaCespiteMovimento(Cespitimovimenti itemdacanc)
        {
            using LibreriaDBContext DNROCc = new();
            cespitimovimenti? entity = DNROCc.cespitimovimenti.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (entity != null)
                DNROCc.cespitimovimenti.Remove(entity);

            return GestioneDB.Salvadati(DNROCc);
        }

        /// <summary>
        /// Removes only the asset row itself; this method does not load or delete its movements.
        /// </summary>
        public bool CancellaCespite(Cespitianagrafica itemdacanc)
        {
            using LibreriaDBContext DNROCc = new();
            cespitianagrafica? entity = DNROCc.cespitianagrafica.FirstOrDefault(z => z.Id == itemdacanc.Id);

            if (entity != null)
                DNROCc.cespitianagrafica.Remove(entity);

            return GestioneDB.Salvadati(DNROCc);
        }

        #endregion

        #region partite aperte
        /// <summary>
        /// Saves the open item first, then updates every linked bill so that it points to the
        /// item's customer or supplier. ListaScadenze must not be null, because it is enumerated
        /// directly.
        /// </summary>
        internal void AggiornaClifor(PartiteAperte.Partite PartitaAperta, bool? swraggruppagemento)
        {
            PartiteAperte.AggiornaPartita(PartitaAperta);

            foreach (var scadenza in PartitaAperta.ListaScadenze!)
            {
                // Due dates whose IdEffetto is null or zero have no bill, so they are skipped.
                if (!scadenza.IdEffetto.IsNullOrZero())
                    Effetti.AggiornaEffettoClifor(scadenza.IdEffetto, PartitaAperta.IdClifor, scadenza.Id, swraggruppagemento);
            }
        }
        #endregion

        #region Intrastat
        /// <summary>
        /// Reads the goods classification codes for one year from the files database, sorted by Id.
        /// </summary>
        public ObservableCollection<Nomenclaturaintra> GetNomenclatura(int esercizio)
        {
            ObservableCollection<Nomenclaturaintra> nuovalista = new();
            nuovalista.Clear();
            Nomenclaturaintra nuovaentity = new();

            IQueryable<nomenclaturaintra> aziendere;
            using (LibreriaFilesContext dernc = new())
            {
                aziendere = dernc.nomenclaturaintra.Where(Tnom => Tnom.Anno == esercizio);
                foreach (nomenclaturaintra x in aziendere)
                {
                    nuovaentity = new Nomenclaturaintra();
                    GestioneDB.CopiaProprieta(x, nuovaentity);
                    nuovalista.Add(nuovaentity);
                }
            }

            // The sort is done in memory after all rows have been copied, not by the database.
            ObservableCollection<Nomenclaturaintra> sortedEnumerable = new(nuovalista.OrderBy(o => o.Id));

            return sortedEnumerable;
        }

        /// <summary>
        /// Reads the entire product classification table, sorted by Id in memory.
        /// </summary>
        public ObservableCollection<Cpa2008> GetCpa2008()
        {
            ObservableCollection<Cpa2008> nuovalista = new();
            nuovalista.Clear();
            Cpa2008 nuovaentity = new();

            IQueryable<cpa2008> aziendere;
            using (LibreriaFilesContext dernc = new())
            {
                aziendere = dernc.cpa2008.Select(Tcpa2008 => Tcpa2008);
                foreach (cpa2008 x in aziendere)
                {
                    nuovaentity = new Cpa2008();
                    GestioneDB.CopiaProprieta(x, nuovaentity);
                    nuovalista.Add(nuovaentity);
                }
            }

            ObservableCollection<Cpa2008> sortedEnumerable = new(nuovalista.OrderBy(o => o.Id));

            return sortedEnumerable;
        }

        /// <summary>
        /// Returns true when the given country code appears in the table for the requested year or
        /// any earlier year. For example, a code first listed in 2015 gives false for year 2014 and
        /// true for 2016.
        /// </summary>
        internal bool GetStati(int anno, string codicenazione)
        {
            bool trovato = true;

            IQueryable<int> anni;
            using (LibreriaFilesContext dernc = new())
            {
                anni = dernc.nazioniintra.Where(Tcomuni => Tcomuni.Anno <= anno && Tcomuni.CodiceCatastale == codicenazione).Select(Tcomuni => Tcomuni.Anno).Distinct();
                if (!anni.Any())
                    trovato = false;
            }

            return trovato;
        }

        /// <summary>
        /// Loads every country row of every year into memory, then keeps only the rows of the
        /// chosen year.
        /// </summary>
        internal ObservableCollection<ComuniIntra> GetStati(int anno)
        {
            ObservableCollection<ComuniIntra> nuovalista = new();
            nuovalista.Clear();
            int annoc;
            ComuniIntra nuovaentity = new();

            IQueryable<nazioniintra> aziendere;
            using (LibreriaFilesContext dernc = new())
            {
                aziendere = dernc.nazioniintra.Select(Tcomuni => Tcomuni);
                foreach (nazioniintra x in aziendere)
                {
                    nuovaentity = new ComuniIntra();
                    GestioneDB.CopiaProprieta(x, nuovaentity);
                    nuovalista.Add(nuovaentity);
                }

                // Picks the most recent year, not after the requested one, that has any country
                // rows, so that a year without bridator own table falls back to the latest earlier one.
                // First throws when no year is at or before the requested one.
                var disctintarticoli = dernc.nazioniintra.Where(Tcomuni => Tcomuni.Anno <= anno).Select(Tcomuni => Tcomuni.Anno).Distinct();
                annoc = disctintarticoli.OrderByDescending(x => x).Select(x => x).First()!;
            }

            // For example, with tables for 2018 and 2020 and a requested year of 2019, annoc is
            // 2018, so only the 2018 rows are returned, sorted by Descrizione.
            ObservableCollection<ComuniIntra> sortedEnumerable = new ObservableCollection<ComuniIntra>(nuovalista.Where(a => a.Anno == annoc).OrderBy(o => o.Descrizione));

            return sortedEnumerable;
        }

        /// <summary>
        /// Loads the Intrastat rows of a journal entry and fills UfficioDogana as text from the
        /// numeric SezioneDoganale.
        /// </summary>
        internal ObservableCollection<Intrastat> GetIntrastat(int idprimanota)
        {
            ObservableCollection<Intrastat> listaentity = new();
            Intrastat nuovaentity;

            using LibreriaDBContext DNROCc = new();
            IQueryable<intrastat> dati = DNROCc.intrastat.Where(Tintra => Tintra.IdPrimaNota == idprimanota);

            var listavalori = dati.Select(Tintra => new { intra = Tintra });
            foreach (var x in listavalori)
            {
                nuovaentity = new Intrastat();
                GestioneDB.CopiaProprieta(x.intra, nuovaentity);

                // A null or zero section leaves UfficioDogana as the copy set it. Otherwise the
                // number is padded to six digits, so 12345 becomes "012345".
                if (!nuovaentity.SezioneDoganale.IsNullOrZero())
                    nuovaentity.UfficioDogana = nuovaentity.SezioneDoganale!.Value.ToString("000000");

                listaentity.Add(nuovaentity);
            }

            return listaentity;
        }

        /// <summary>
        /// Returns the next progressive number for an activity, year, month and model type: the
        /// highest stored value plus one, so 7 gives 8, and 1 when no row exists yet.
        /// </summary>
        internal int? LeggiProgressivo(int idattivita, int esercizio, int mese, string tipmodello)
        {
            int? progressivo = 0;

            using (LibreriaDBContext DNROCc = new())
            {
                intrastat? ultimo = DNROCc.intrastat.Where(x => x.IdAttivita == idattivita && x.Esercizio == esercizio && x.Mese == mese && x.TipoModello == tipmodello)
                    .OrderByDescending(a => a.Progressivo).FirstOrDefault();

                if (ultimo != null)
                    progressivo = ultimo.Progressivo;
            }

            progressivo = FunzioniNumeriche.AggiungiValore(progressivo, 1);

            return progressivo;
        }

        /// <summary>
        /// Inserts or updates an Intrastat row. UfficioDogana is first converted back into the
        /// numeric SezioneDoganale, so "012345" is stored as 12345.
        /// </summary>
        internal void AggiornaIntrastat(Intrastat recitem)
        {
            using LibreriaDBContext DNROCc = new();
            intrastat entity;

            if (recitem.Id == 0)
                entity = new intrastat();
            else
                entity = DNROCc.intrastat.First(x => x.Id == recitem.Id);

            // Convert.ToInt32 throws FormatException for text that is not a whole number; empty or
            // null text stores a null section.
            if (!string.IsNullOrEmpty(recitem.UfficioDogana))
                recitem.SezioneDoganale = Convert.ToInt32(recitem.UfficioDogana);
            else
                recitem.SezioneDoganale = null;

            GestioneDB.CopiaProprieta(recitem, entity);

            if (entity.Id == 0)
                DNROCc.intrastat.Add(entity);

            bool rs = GestioneDB.Salvadati(DNROCc);
            if (rs)
            {
                if (entity.Id == 0)
                {
                    DNROCc.intrastat.Remove(entity);
                    DNROCc.SaveChanges();
                    DNROCc.intrastat.Add(entity);
                    DNROCc.SaveChanges();
                }

                recitem.Id = entity.Id;
            }
        }

        /// <summary>
        /// Deletes the row with the same Id if it exists; the save result is ignored, so a missing
        /// row or a failed save is silent.
        /// </summary>
        internal void CancellaIntrastata(Intrastat IntrastatCorrente)
        {
            using LibreriaDBContext DNROCc = new();
            intrastat? entity = DNROCc.intrastat.FirstOrDefault(z => z.Id == IntrastatCorrente.Id);

            if (entity != null)
                DNROCc.intrastat.Remove(entity);

            GestioneDB.Salvadati(DNROCc);
        }
        #endregion

        #region clifor
        /// <summary>
        /// Builds a customer or supplier model from the clifor row and its registry row. First
        /// throws InvalidOperationException when no joined row exists for that Id.
        /// </summary>
        public Clifor GetClifor(int id)
        {
            Clifor nuovoelem = new();

            using LibreriaDBContext DNROCC = new();
            {
                IQueryable<clifor> clifors = DNROCC.clifor;
                IQueryable<anagrafica> anags = DNROCC.anagrafica;

                var listvalori = clifors.Join(anags,
                                                Tclifor => Tclifor.IdAnagrafica, anagrafica =>
                                                anagrafica.Id, (Tclifor, anagrafica) => new { Tclifor, anagrafica }).
                                                Where(h => h.Tclifor.Id == id).
                                                Select(h => new { clifor = h.Tclifor, anagrafica = h.Tclifor.anagrafica! }).ToList();
                var cf = listvalori.First();
                GestioneDB.CopiaProprieta(cf.clifor, nuovoelem);

                nuovoelem.RagionprineVane = cf.anagrafica.RagionprineVane;
                nuovoelem.Indirizzo = cf.anagrafica.IndirizzoLegale;

                // The city, postcode and province come from the static
                // RicercaComuneProvider.ListaComuni, matched by cadastral code. If there is no
                // code or no match, these fields keep whatever the copy from the clifor row left
                // in them.
                if (cf.anagrafica.ComuneLegale != null)
                {
                    Comuni? comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cf.anagrafica.ComuneLegale);
                    if (comune != null)
                    {
                        nuovoelem.Cap = comune.Cap;
                        nuovoelem.ComuneLegale = cf.anagrafica.ComuneLegale;
                        nuovoelem.Citta = comune.Descrizione;
                        nuovoelem.Provincia = comune.Provincia;
                    }
                }

                nuovoelem.PartitaIva = cf.anagrafica.PartitaIva;
                nuovoelem.CodiceFiscale = cf.anagrafica.CodiceFiscale;
            }

            return nuovoelem;
        }
        /// <summary>
        /// Looks up the 770 data by registry Id, not by the row's own Id, and returns null when
        /// none exists.
        /// </summary>
        internal Anagraficadati770 GetDati770(int id)
        {
            Anagraficadati770 nuovaentity = null!;

            using LibreriaDBContext DNROCc = new();
            anagraficadati770? entity = DNROCc.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == id);

            if (entity != null)
            {
                nuovaentity = new Anagraficadati770();
                GestioneDB.CopiaProprieta(entity, nuovaentity);
            }

            return nuovaentity;
        }
        /// <summary>
        /// Always inserts a new row, even when itemdarec already has an Id. After the save, the Id
        /// generated for the entity is copied back to itemdarec.
        /// </summary>
        internal void InsertClifor(Clifor itemdarec)
        {
            using LibreriaDBContext DC = new();
            clifor rdata = new();

            GestioneDB.CopiaProprieta(itemdarec, rdata);

            DC.clifor.Add(rdata);
            GestioneDB.Salvadati(DC);

            itemdarec.Id = rdata.Id;
        }

        /// <summary>
        /// Looks up by registry Id and returns an empty model, not null, when there is no row.
        /// </summary>
        internal Clientiinterno GetClienteInterno(int id)
        {
            Clientiinterno nuovaentity = new();

            using LibreriaDBContext DNROCc = new();
            clientiinterno? entity = DNROCc.clientiinterno.FirstOrDefault(x => x.IdAnagrafica == id);

            if (entity != null)
                GestioneDB.CopiaProprieta(entity, nuovaentity);

            return nuovaentity;
        }

        /// <summary>
        /// Looks up by the row's own Id and changes only ContrattoBloccato to false; no other value
        /// from itemdarec is copied. A missing row makes the access below throw
        /// NullReferenceException.
        /// </summary>
        internal void AggiornaClienteInterno(Clientiinterno itemdarec)
        {
            using LibreriaDBContext DNROCc = new();
            clientiinterno? entity = DNROCc.clientiinterno.FirstOrDefault(z => z.Id == itemdarec.Id);

            entity!.ContrattoBloccato = false;

            GestioneDB.Salvadati(DNROCc);
        }
        #endregion

        #region causali contabili
        /// <summary>
        /// Copies each item's Selezionato into swEsportaPN of the posting rule with the same Id.
        /// Items with Id 0, such as an empty placeholder row, are skipped, and all changes are
        /// saved in one call.
        /// </summary>
        internal void AggiornaCausali(ObservableCollection<Tabelle> listaCausaliFiltro)
        {
            using LibreriaDBContext DC = new();

            foreach (Tabelle item in listaCausaliFiltro.Where(x => x.Id != 0))
            {
                // First throws InvalidOperationException when a listed Id has no posting rule.
                causalicontabili causale = DC.causalicontabili.First(x => x.Id == item.Id);
                causale.swEsportaPN = item.Selezionato;
            }
            GestioneDB.Salvadati(DC);
        }
        #endregion

        #region liquidazioneIVA
        /// <summary>
        /// Returns the VAT settlement for one company, year and month, or null when none has been
        /// stored.
        /// </summary>
        internal Liquidazioneiva LeggiLiquidazione(short idAzienda, int esercizio, int mese)
        {
            Liquidazioneiva leggoies = null!;

            using LibreriaDBContext DNROCc = new();
            liquidazioneiva? liq = DNROCc.liquidazioneiva.FirstOrDefault(x => x.IdAzienda == idAzienda && x.Esercizio == esercizio && x.Mese == mese);

            if (liq != null)
            {
                leggoies = new Liquidazioneiva();

                GestioneDB.CopiaProprieta(liq, leggoies);
            }

            return leggoies;
        }
        #endregion

        #region FE
        /// <summary>
        /// Raw SQL lists the company's e-invoice records with Provenienza 'A' or 'M' that are not
        /// yet linked (IdProvenienza 0). It adds the registry name and the attached file name as
        /// Versione.
        /// </summary>
        internal ObservableCollection<Tabellafe> GetTabellaFe(int idazienda)
        {
            ObservableCollection<Tabellafe> listafe = new();

            using LibreriaDBContext DNROCc = new();

            string cmdText = "select tabellafe.*, RagionprineVane, documentiallegati.NomeFile as Versione from tabellafe ";
            cmdText = $"{cmdText}inner join anagrafica on anagrafica.Id = tabellafe.IdAnagrafica ";
            // Because this is a left join, records with no attachment still appear with a null
            // Versione, while a record with several 'FE' attachments appears once per attachment.
            cmdText = $"{cmdText}left outer join documentiallegati on documentiallegati.Provenienza = 'FE' and documentiallegati.IdProvenienza = tabellafe.Id ";
            cmdText = $"{cmdText}where IdAzienda = @idazienda and (tabellafe.Provenienza = 'A' or tabellafe.Provenienza = 'M') and tabellafe.IdProvenienza = 0 ";

            using var cmdlist = DNROCc.Database.GetDbConnection().CreateCommand();
            {
                cmdlist.CommandText = cmdText;

                cmdlist.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));

                DNROCc.Database.OpenConnection();
                using (var reader = cmdlist.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        Tabellafe itemtabel = new();

                        // Columns read without a DBNull check must never be null; casting
                        // DBNull.Value throws InvalidCastException. Each cast also requires the
                        // column's exact type, such as smallint for IdAzienda below.
                        itemtabel.Id = (int)reader["Id"];
                        if (reader["IdStudio"] != DBNull.Value)
                            itemtabel.IdStudio = (int)reader["IdStudio"];
                        itemtabel.Esercizio = (int)reader["Esercizio"];
                        itemtabel.Provenienza = (string)reader["Provenienza"];
                        itemtabel.IdProvenienza = (int)reader["IdProvenienza"];
                        if (reader["Utente"] != DBNull.Value)
                            itemtabel.Utente = (string)reader["Utente"];
                        if (reader["NomeFile"] != DBNull.Value)
                            itemtabel.NomeFile = (string)reader["NomeFile"];
                        if (reader["DataOraInvio"] != DBNull.Value)
                            itemtabel.DataOraInvio = (DateTime?)reader["DataOraInvio"];
                        itemtabel.swInvio = (bool)reader["swInvio"];
                        itemtabel.swConsegna = (bool)reader["swConsegna"];
                        itemtabel.DataDocumento = (DateTime)reader["DataDocumento"];
                        itemtabel.NumeroDocumento = (string)reader["NumeroDocumento"];
                        if (reader["IdAnagrafica"] != DBNull.Value)
                            itemtabel.IdAnagrafica = (int)reader["IdAnagrafica"];
                        if (reader["DocumentGuid"] != DBNull.Value)
                            itemtabel.DocumentGuid = (string)reader["DocumentGuid"];
                        if (reader["IdAzienda"] != DBNull.Value)
                            itemtabel.IdAzienda = (short)reader["IdAzienda"];

                        if (reader["RiferimentoAmministrazione"] != DBNull.Value)
                            itemtabel.RiferimentoAmministrazione = (string)reader["RiferimentoAmministrazione"];
                        if (reader["Descrizione"] != DBNull.Value)
                            itemtabel.Descrizione = (string)reader["Descrizione"];
                        if (reader["CodiceSDI"] != DBNull.Value)
                            itemtabel.CodiceSDI = (string)reader["CodiceSDI"];
                        if (reader["swImportato"] != DBNull.Value)
                            itemtabel.swImportato = (bool?)reader["swImportato"];
                        if (reader["swIntermediario"] != DBNull.Value)
                            itemtabel.swIntermediario = (bool?)reader["swIntermediario"];

                        if (reader["DataOraCreazione"] != DBNull.Value)
                            itemtabel.DataOraCreazione = (DateTime)reader["DataOraCreazione"];
                        if (reader["DataOraIntermediario"] != DBNull.Value)
                            itemtabel.DataOraIntermediario = (DateTime?)reader["DataOraIntermediario"];
                        if (reader["swStampato"] != DBNull.Value)
                            itemtabel.swStampato = (bool?)reader["swStampato"];

                        if (reader["DataOraRicezione"] != DBNull.Value)
                            itemtabel.DataOraRicezione = (DateTime?)reader["DataOraRicezione"];
                        if (reader["StatoConsegna"] != DBNull.Value)
                            itemtabel.StatoConsegna = (string)reader["StatoConsegna"];
                        if (reader["IdPrimanota"] != DBNull.Value)
                            itemtabel.IdPrimanota = (int?)reader["IdPrimanota"];
                        if (reader["TipoDocumento"] != DBNull.Value)
                            itemtabel.TipoDocumento = (string)reader["TipoDocumento"];
                        if (reader["swAllegato"] != DBNull.Value)
                            itemtabel.swAllegato = (bool?)reader["swAllegato"];
                        if (reader["TipoDocumentoFE"] != DBNull.Value)
                            itemtabel.TipoDocumentoFE = (string)reader["TipoDocumentoFE"];
                        if (reader["RagionprineVane"] != DBNull.Value)
                            itemtabel.RagionprineVane = (string)reader["RagionprineVane"];
                        if (reader["Versione"] != DBNull.Value)
                            itemtabel.Versione = (string)reader["Versione"];

                        listafe.Add(itemtabel);
                    }
                    reader.Close();
                }
            }
            return listafe;
        }
        /// <summary>
        /// Returns the e-invoice record linked to journal entry idpn, with Versione taken from its
        /// 'FE' attachment. Returns null when none is linked; if several match, the loop keeps the
        /// last one read.
        /// </summary>
        internal Tabellafe GetTabellaFePN(int idpn)
        {
            Tabellafe itemdarec = null!;

            using LibreriaDBContext DNROCc = new();
            IQueryable<tabellafe> tabefes = DNROCc.tabellafe;
            IQueryable<anagrafica> anags = DNROCc.anagrafica;

            // This is an inner join, so a record whose IdAnagrafica has no registry row is not
            // found.
            var valori = tabefes.Join(anags, Ttabefe => Ttabefe.IdAnagrafica, anagrafica =>
                      anagrafica.Id, (Ttabefe, anagrafica) => new { Ttabefe, anagrafica })
                      .Where(h => h.Ttabefe.IdPrimanota == idpn)
                      .Select(h => new
                      {
                          Ttabefe = h.Ttabefe,
                          RagionprineVane = h.anagrafica.RagionprineVane!,
                          Allegato = DNROCc.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == h.Ttabefe.Id),
                      });

            foreach (var tt in valori)
            {
                itemdarec = new();
                GestioneDB.CopiaProprieta(tt.Ttabefe, itemdarec);
                if (tt.Allegato != null)
                {
                    itemdarec.Versione = tt.Allegato.NomeFile;
                }
            }

            return itemdarec;
        }

        /// <summary>
        /// Inserts or updates an e-invoice record. It saves with SaveChanges directly, so a failed
        /// save raises an exception here, and a new record's Id is not copied back to tbe.
        /// </summary>
        public void AggiornaTabellaFE(Tabellafe tbe)
        {
            using LibreriaDBContext dcdati = new();

            tabellafe itemdarec = new();
            if (tbe.Id != 0)
            {
                itemdarec = dcdati.tabellafe.First(x => x.Id == tbe.Id);
            }

            GestioneDB.CopiaProprieta(tbe, itemdarec);

            if (tbe.Id == 0)
                dcdati.tabellafe.Add(itemdarec);

            dcdati.SaveChanges();
        }

        /// <summary>
        /// Unlinks the first record tied to journal entry idpn: it clears IdPrimanota, resets
        /// IdProvenienza to 0 and delivery to false. This lets the record match the IdProvenienza =
        /// 0 filter of GetTabellaFe again.
        /// </summary>
        internal void AzzeraTabellaFE(int idpn)
        {
            using LibreriaDBContext DC = new();
            tabellafe? itemdarec = DC.tabellafe.FirstOrDefault(x => x.IdPrimanota == idpn);
            if (itemdarec != null)
            {
                itemdarec.IdProvenienza = 0;
                itemdarec.swConsegna = false;
                itemdarec.IdPrimanota = null;

                DC.SaveChanges();
            }
        }

        /// <summary>
        /// Each value overwrites the stored one only when it is non-empty, so this method can set
        /// these defaults but never clear them. First throws when the clifor Id does not exist.
        /// </summary>
        public void AggiornaCliforFE(Clifor clifor)
        {
            using LibreriaDBContext DC = new();

            var clientefornitore = DC.clifor.First(x => x.Id == clifor.Id);

            if (!clifor.IdCausaleAcquistoFE.IsNullOrZero())
                clientefornitore.IdCausaleAcquistoFE = clifor.IdCausaleAcquistoFE;

            if (!clifor.IdCausaleVenditaFE.IsNullOrZero())
                clientefornitore.IdCausaleVenditaFE = clifor.IdCausaleVenditaFE;

            if (!string.IsNullOrEmpty(clifor.CodiceIvaFE))
                clientefornitore.CodiceIvaFE = clifor.CodiceIvaFE;

            DC.SaveChanges();
        }

        /// <summary>
        /// Finds journal entries of the current company that are linked to more than one e-invoice
        /// record, then rechecks every record linked to each of them.
        /// </summary>
        public void CtrFe()
        {
            ObservableCollection<int> idprimannote = new();

            using (LibreriaDBContext DC = new())
            {
                string cmdText = $"select * FROM ";
                cmdText += "( ";
                // Rows are numbered per journal entry from the highest id down, and only numbers
                // above 1 are kept. So an entry with three records appears twice in the list, and
                // its records are checked once per appearance.
                cmdText += "SELECT ROW_NUMBER() OVER(PARTITION BY idprimanota ORDER BY [id] DESC) AS [RowNumber], idprimanota ";
                cmdText += "FROM tabellafe where idprimanota is not null and IdAzienda = @idazienda ";
                cmdText += ") AS T1 ";
                cmdText += "WHERE RowNumber > 1";

                using var cmdlist = DC.Database.GetDbConnection().CreateCommand();
                {
                    cmdlist.CommandText = cmdText;
                    cmdlist.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));

                    DC.Database.OpenConnection();
                    using (var reader = cmdlist.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            idprimannote.Add((int)reader["idprimanota"]);
                        }
                        reader.Close();
                    }
                }
            }

            using (LibreriaDBContext DC = new())
            {
                foreach (int idpriman in idprimannote)
                {
                    foreach (tabellafe item in DC.tabellafe.Where(x => x.IdPrimanota == idpriman))
                    {
                        // Each record is checked in bridator own context and saved on bridator own, so a
                        // record that gets relinked is left unchanged by the others in the loop.
                        CtrFe(idpriman, item.Id);
                    }
                }
            }
        }

        /// <summary>
        /// Checks whether an e-invoice record still matches its linked journal entry and, if not,
        /// links it to the entry that matches its own data, or to none.
        /// </summary>
        private void CtrFe(int idpriman, int idtabellafe)
        {
            using LibreriaDBContext DC = new();
            tabellafe tabellafe = DC.tabellafe.First(x => x.Id == idtabellafe);
            primanota primanota = DC.primanota.First(x => x.Id == idpriman);

            // A record with Provenienza 'A' is matched against a supplier ('F') counterpart; any
            // other value is matched against a customer ('C').
            string tipocontr = "C";
            if (tabellafe.Provenienza == "A")
                tipocontr = "F";

            // First throws InvalidOperationException when no customer or supplier row exists for
            // the record's registry Id.
            clifor cliforc = DC.clifor.First(x => x.IdAnagrafica == tabellafe.IdAnagrafica);

            // Compares every key the electronic-invoice record shares with bridator linked journal
            // entry; any mismatch means the link is stale and must be resolved again from the
            // record's own data.
            if (tabellafe.IdAzienda != primanota.IdAzienda || tabellafe.Esercizio != primanota.Esercizio ||
                tipocontr != primanota.TipoContropartita || cliforc.Id != primanota.Contropartita ||
                tabellafe.DataDocumento != primanota.DataDocumento || tabellafe.NumeroDocumento != primanota.NumeroDocumento)
            {
                // When no journal entry matches every key, IdPrimanota is set to null. Changes are
                // saved only in this branch, so a record that already matches is left untouched.
                primanota? primanotanew = DC.primanota.FirstOrDefault(x => x.IdAzienda == tabellafe.IdAzienda && x.Esercizio == tabellafe.Esercizio && x.TipoContropartita == tipocontr && x.Contropartita == cliforc.Id &&
                  x.DataDocumento == tabellafe.DataDocumento && x.NumeroDocumento == tabellafe.NumeroDocumento);
                if (primanotanew != null)
                    tabellafe.IdPrimanota = primanotanew.Id;
                else
                    tabellafe.IdPrimanota = null;
                DC.SaveChanges();
            }


        }

        #endregion
    }
}
