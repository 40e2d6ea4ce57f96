/*
 * Reads and writes warehouse movements and related records, opening a new LibreriaDBContext inside
 * each method, so no context or tracked entity is shared between calls. It checks whether a
 * document number is already used, adds or deletes unloading destinations, changes a
 * counterparty's price list or payment code, inserts or updates articles and prices, and renumbers
 * the article rows of a movement. Its read methods return units, depots and ledger cards by id,
 * build substitute-article lists per article and depot, and fetch an article's movement history
 * with a parameterized raw SQL query sorted newest first. Most writes go through
 * GestioneDB.Salvadati, and its boolean is passed on where a method returns one.
 */
#region Librerie
using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Query;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
#endregion
#region Tipi Personalizzati
using MovimentiMagazzino.Model;
using LibreriaMagazzino.Model;
#endregion
namespace MovimentiMagazzino.DataAccess
{
    /// <summary>
    /// The class has no fields, so methods can be called in any order; entities returned by the
    /// read methods belong to a context that has already been disposed.
    /// </summary>
    public class MovimentiMagazzinoProvider

    {
        #region Controlla numero documento
        /// <summary>
        /// Returns true when another movement of the same company and sezionale already uses the
        /// number, false when none does, and null when one does but datadocumento is earlier than
        /// that movement's date. The x.Id != ItemCorrente.Id condition keeps the record being
        /// edited from matching itself.
        /// </summary>
        internal bool? CercaNumero(LibreriaMagazzino.Model.Movimentimagazzino ItemCorrente, string tiporichiesta, string numero, DateTime? datadocumento)
        {
            // Stays false when no branch finds a match, and DataRespinta then stays null, so the
            // check after the switch leaves it unchanged.
            bool? trovato = false;
            Libreria.Model.movimentimagazzino itemdarec = new Libreria.Model.movimentimagazzino();
            DateTime? DataRespinta = null;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // "C" matches on the year only, "F" on the exact date plus IdClifor without the
                // numerator, and "D" and any other value on the exact date plus the numerator; the
                // "D" and default branches run the same query.
                switch (tiporichiesta)
                {
                    case "C":
                        // Only the year of DataDocumento is compared, so a document dated in March
                        // and one dated in November of the same year, with the same numerator,
                        // number and sezionale, count as a clash.
                        itemdarec = ctx.movimentimagazzino.FirstOrDefault(x => x.IdAzienda == ItemCorrente.IdAzienda && x.DataDocumento.Year == ItemCorrente.DataDocumento.Year &&
                                                                                x.IdNumeratoreDocumenti == ItemCorrente.IdNumeratoreDocumenti && x.NumeroDocumento == numero &&
                                                                                x.Sezionale == ItemCorrente.Sezionale && x.Id != ItemCorrente.Id);
                        if (itemdarec != null)
                        {
                            DataRespinta = itemdarec.DataDocumento;
                            trovato = true;
                        }
                        break;
                    case "F":
                        // IdClifor is part of the match and the numerator is not, so the same
                        // number coming from two different counterparties on the same date is not
                        // a clash.
                        itemdarec = ctx.movimentimagazzino.FirstOrDefault(x => x.IdAzienda == ItemCorrente.IdAzienda && x.DataDocumento == ItemCorrente.DataDocumento &&
                                                                                x.NumeroDocumento == numero && x.Sezionale == ItemCorrente.Sezionale && x.Id != ItemCorrente.Id
                                                                                && x.IdClifor == ItemCorrente.IdClifor);
                        if (itemdarec != null)
                        {
                            DataRespinta = itemdarec.DataDocumento;
                            trovato = true;
                        }
                        break;
                    case "D":
                        itemdarec = ctx.movimentimagazzino.FirstOrDefault(x => x.IdAzienda == ItemCorrente.IdAzienda && x.DataDocumento == ItemCorrente.DataDocumento &&
                                                                               x.IdNumeratoreDocumenti == ItemCorrente.IdNumeratoreDocumenti && x.NumeroDocumento == numero &&
                                                                               x.Sezionale == ItemCorrente.Sezionale && x.Id != ItemCorrente.Id);
                        if (itemdarec != null)
                        {
                            DataRespinta = itemdarec.DataDocumento;
                            trovato = true;
                        }
                        break;
                    default:
                        itemdarec = ctx.movimentimagazzino.FirstOrDefault(x => x.IdAzienda == ItemCorrente.IdAzienda && x.DataDocumento == ItemCorrente.DataDocumento &&
                                                                            x.IdNumeratoreDocumenti == ItemCorrente.IdNumeratoreDocumenti && x.NumeroDocumento == numero &&
                                                                            x.Sezionale == ItemCorrente.Sezionale && x.Id != ItemCorrente.Id);
                        if (itemdarec != null)
                        {
                            DataRespinta = itemdarec.DataDocumento;
                            trovato = true;
                        }
                        break;
                }
            }
            // With "F", "D" or the default, the clash always has ItemCorrente's exact date, so
            // null appears only when datadocumento is earlier than ItemCorrente.DataDocumento.
            // With "C", a clash dated in June and datadocumento in April gives null, while
            // datadocumento in August keeps true.
            if (datadocumento != null && DataRespinta != null && datadocumento < DataRespinta) trovato = null;
            return trovato;
        }



        #endregion
        #region Aggiorna Destinazioni di scarico
        /// <summary>
        /// Always inserts a new destination for itemdarec.IdClifor; it never looks for an existing
        /// row. It returns the result of Salvadati and copies the new key into itemdarec.Id only
        /// when that result is true.
        /// </summary>
        internal bool AggiornaDestinazioni(Destinazioni itemdarec)
        {

            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.clifordestinazioni destinazione = null;
                destinazione = new Libreria.Model.clifordestinazioni();
                destinazione.IdClifor = itemdarec.IdClifor;
                // The address record is written first, and bridator Id links the new destination to it.
                destinazione.IdAnagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.PutAnagrafica(itemdarec.AnagraficaDestinazione).Id;
                ctx.clifordestinazioni.Add(destinazione);
                Boolean result = GestioneDB.Salvadati(ctx);
                // If the key is still 0 after the first save, the row is removed and added again
                // with two direct SaveChanges calls. Exceptions from those calls are not caught
                // here, and result keeps the value from the first save.
                if (destinazione.Id == 0)
                {
                    ctx.clifordestinazioni.Remove(destinazione);
                    ctx.SaveChanges();
                    ctx.clifordestinazioni.Add(destinazione);
                    ctx.SaveChanges();
                }
                if (result) itemdarec.Id = destinazione.Id;
                return result;
            }
        }
        #endregion
        #region cancella Destinazione di scarico
        /// <summary>
        /// Deletes the destinations in the list one by one, looking each one up by its Id. The list
        /// is copied with ToList before the loop, so the collection passed in is only read.
        /// </summary>
        internal void CancellaDestinazione(ObservableCollection<Destinazioni> listadestinazioni)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Destinazioni item in listadestinazioni.ToList())
                {
                    // First throws when no row has that Id, and the loop stops at that item.
                    Libreria.Model.clifordestinazioni destinazione = ctx.clifordestinazioni.First(x => x.Id == item.Id);
                    ctx.clifordestinazioni.Remove(destinazione);
                    // Each removal is saved on bridator own. Destinations removed before a later
                    // failure stay removed.
                    GestioneDB.Salvadati(ctx);
                }
            }
        }
        #endregion
        #region Aggiorna listino di vendita
        /// <summary>
        /// Sets the counterparty's sales price list, and a null idlistino clears it. An unknown
        /// idclifor makes FirstOrDefault return null, so the assignment on the next line throws
        /// NullReferenceException. The method returns nothing, so the outcome of Salvadati is not
        /// passed back.
        /// </summary>
        internal void AggiornaListino(int idclifor, int? idlistino)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.clifor itemdarec = null;
                itemdarec = ctx.clifor.FirstOrDefault(z => z.Id == idclifor);
                itemdarec.IdListinoVendita = idlistino;
                GestioneDB.Salvadati(ctx);
            }
        }
        #endregion
        #region Aggiorna Condizine di pagamento
        /// <summary>
        /// Works the same way as AggiornaListino on clifor, but writes the payment condition code.
        /// An unknown idclifor throws on the assignment, and the save result is not returned.
        /// </summary>
        internal void AggiornaCondizionepagamentoo(int idclifor, string codicepagamento)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.clifor itemdarec = null;
                itemdarec = ctx.clifor.FirstOrDefault(z => z.Id == idclifor);
                itemdarec.CondizionePagamento = codicepagamento;
                GestioneDB.Salvadati(ctx);
            }
        }
        #endregion
        #region Leggi Unita di misura
        /// <summary>
        /// Returns only the Codice of the unit of measure, or null when no unit has that id.
        /// </summary>
        internal string LeggiUM(int idum)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.unitamisure itemdarec = ctx.unitamisure.FirstOrDefault(x => x.Id == idum);
                if (itemdarec == null) return null;
                return itemdarec.Codice;
            }

        }
        #endregion
        #region leggi deposito
        /// <summary>
        /// Returns the depot entity itself, or null when no depot has that id. No related rows are
        /// requested with Include.
        /// </summary>
        internal Libreria.Model.deposito LeggiDeposito(int iddeposito)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.deposito itemdarec = ctx.deposito.FirstOrDefault(x => x.Id == iddeposito);
                if (itemdarec == null) return null;
                return itemdarec;
            }

        }
        #endregion
        #region leggi sottoconto
        /// <summary>
        /// Returns the ledger card entity, or null when no card has that id. No related rows are
        /// requested with Include.
        /// </summary>
        internal Libreria.Model.schedecontabili LeggiSottoconto(int idsottoconto)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.schedecontabili itemdarec = ctx.schedecontabili.FirstOrDefault(x => x.Id == idsottoconto);
                if (itemdarec == null) return null;
                return itemdarec;
            }

        }
        #endregion
        #region Dati articolo
        /// <summary>
        /// Shifts the row numbers of one movement: each article row with Rigo &gt;= rigo gets segno
        /// added. For example, with rows 1 to 5, rigo 3 and segno +1, rows 3, 4 and 5 become 4, 5
        /// and 6, which frees number 3. After row 3 is deleted, rigo 4 with segno -1 turns rows 4
        /// and 5 into 3 and 4.
        /// </summary>
        public bool AggiornaRigo(int idmovimento, int rigo, int segno)
        {
            bool result = true;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // Loads every row of the movement as tracked entities. The Rigo filter on the next
                // line runs in memory on this collection, and Salvadati saves the changed numbers.
                ObservableCollection<Libreria.Model.movimentimagazzinoarticoli> listadocumenti = new ObservableCollection<Libreria.Model.movimentimagazzinoarticoli>(ctx.movimentimagazzinoarticoli.Where(x => x.IdMovimentoMagazzino == idmovimento));
                foreach (Libreria.Model.movimentimagazzinoarticoli item in listadocumenti.Where(x => x.Rigo >= rigo))
                {
                    item.Rigo = item.Rigo + segno;
                }
                result = GestioneDB.Salvadati(ctx);
            }
            return result;
        }
        #endregion

        #region Aggiorna prezzi articoli ListinoVendita
        /// <summary>
        /// Overload that changes the price of one tiered net-price row. It returns true only when
        /// the price differs and the save succeeds. A stored 10.00 with prezzo 10.00 returns false
        /// without saving, and so does null with null. A stored null with prezzo 5 counts as
        /// different, so the row is saved.
        /// </summary>
        internal bool AggiornaListino(int? IdListinoScaglione, decimal? prezzo)
        {
            bool result;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.prezzinettiscaglioni itemdarec = ctx.prezzinettiscaglioni.FirstOrDefault(z => z.Id == IdListinoScaglione);
                // An IdListinoScaglione with no row leaves itemdarec null, and this comparison
                // then throws NullReferenceException.
                if (itemdarec.PrezzoScaglione != prezzo)
                {
                    itemdarec.PrezzoScaglione = prezzo;
                    result = GestioneDB.Salvadati(ctx);
                }
                else
                    result = false;
            }
            return result;
        }
        #endregion
        #region salva dati articolo
        /// <summary>
        /// Inserts a new article built from itemdarec under the current company, even though the
        /// name suggests an update. IntraNomenclatura is cleared on the caller's own object before
        /// the copy, so the caller sees that change too. On success the generated key is written
        /// back into itemdarec.Id.
        /// </summary>
        public bool AggiornaArticolo(MovimentiMagazzino.Model.Articoli itemdarec)
        {
            Boolean result = false;
            itemdarec.IntraNomenclatura = null;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.articoli articolo = new Libreria.Model.articoli();
                GestioneDB.CopiaProprieta(itemdarec, articolo);
                // Value throws InvalidOperationException when InfoGlobali.IdAziendaCorrente is
                // null, before anything is added to the context.
                articolo.IdAziende = InfoGlobali.IdAziendaCorrente.Value;
                ctx.articoli.Add(articolo);
                result = GestioneDB.Salvadati(ctx);
                if (result)
                {
                    // Runs only after Salvadati has reported success. A key still at 0 triggers a
                    // remove and re-add through direct SaveChanges calls, so that Id has a value
                    // before it is copied back.
                    if (articolo.Id == 0)
                    {
                        ctx.articoli.Remove(articolo);
                        ctx.SaveChanges();
                        ctx.articoli.Add(articolo);
                        ctx.SaveChanges();
                    }
                    itemdarec.Id = articolo.Id;
                }
                return result;
            }
        }
        #endregion
        /// <summary>
        /// Overload that updates an existing article found by Id; First throws when the Id is
        /// missing. Only the properties listed below are copied, and every other column keeps its
        /// stored value.
        /// </summary>
        internal void AggiornaArticolo(LibreriaMagazzino.Model.Articoli articolo)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.articoli itemarticoli = ctx.articoli.First(x => x.Id == articolo.Id);
                itemarticoli.Descrizione = articolo.Descrizione;
                itemarticoli.TipoCarico = articolo.TipoCarico;
                itemarticoli.CoefficienteCarico = articolo.CoefficienteCarico;
                itemarticoli.TipoScarico = articolo.TipoScarico;
                itemarticoli.CoefficienteScarico = articolo.CoefficienteScarico;
                itemarticoli.PesoLordo = articolo.PesoLordo;
                itemarticoli.PesoNetto = articolo.PesoLordo;
                itemarticoli.Volume = articolo.Volume;
                itemarticoli.Capacita = articolo.Capacita;
                itemarticoli.ComposizioneColli = articolo.ComposizioneColli;
                itemarticoli.CoefficienteColli = articolo.CoefficienteColli;
                itemarticoli.CoefficienteVendita = articolo.CoefficienteVendita;
                itemarticoli.htlswVenditaPeso = articolo.htlswVenditaPeso;
                itemarticoli.swPrezziIvati = articolo.swPrezziIvati;
                itemarticoli.PezziPerConfezione = articolo.PezziPerConfezione;
                itemarticoli.swPrezzoPezzi = articolo.swPrezzoPezzi;
                itemarticoli.RicaricaMinima = articolo.RicaricaMinima;
                itemarticoli.PrezzoVendita = articolo.PrezzoVendita;
                itemarticoli.PrezzoAcquisto = articolo.PrezzoAcquisto;
                itemarticoli.NomeScientifico = articolo.NomeScientifico;
                GestioneDB.Salvadati(ctx);
            }
        }
        /// <summary>
        /// Changes only the purchase price. It saves with ctx.SaveChanges directly rather than
        /// through Salvadati, so save errors are not handled here, and First throws when no article
        /// matches.
        /// </summary>
        internal void AggiornaPrezzoAcquisto(int? idArticolo, decimal? prz)
        {
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.articoli itemarticoli = ctx.articoli.First(x => x.Id == idArticolo);
                itemarticoli.PrezzoAcquisto = prz;
                ctx.SaveChanges();
            }
        }
        /// <summary>
        /// Lists the current company's articles that have at least one substitute, optionally
        /// filtered by description text and by depot. Each result pairs an article with its
        /// substitutes. There is one result per article when it has no depot rows, otherwise one
        /// per depot row, limited to DepositoCorrente when one is given.
        /// </summary>
        internal ObservableCollection<ArticoliSostitutivi> LeggiSostitutivi(int EsercizioCorrente, LibreriaMagazzino.Model.Deposito DepositoCorrente, string ArticoloSostitutivi)
        {
            ObservableCollection<ArticoliSostitutivi> listainv = new ObservableCollection<ArticoliSostitutivi>();
            bool daaggiungere;
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // The Include and ThenInclude calls load the substitute articles and each depot
                // row's deposito, which LeggiSostituto reads after the query. Without them those
                // navigation properties could be empty when read.
                foreach (Libreria.Model.articoli item in ctx.articoli.Include(sublist => sublist.articolisostitutivi)
                                                                .ThenInclude(item => item.articoli_IdSostitutivo)
                                                                .Include(sublist => sublist.articolideposito).ThenInclude(item => item.deposito)
                                                                .Where(z => z.IdAziende == InfoGlobali.IdAziendaCorrente && z.articolisostitutivi != null && z.articolisostitutivi.Count() != 0))
                {
                    daaggiungere = true;
                    if (item.articolisostitutivi.Count() == 0)
                        daaggiungere = false;
                    // An empty search text skips the filter. Otherwise both sides are upper-cased,
                    // so "vit" matches a description "VITE M6".
                    if (ArticoloSostitutivi != string.Empty)
                        if (!item.Descrizione.ToUpper().Contains(ArticoloSostitutivi.ToUpper())) daaggiungere = false;
                    // When a depot is given, the article needs a row in that depot. As a result,
                    // the no-depot branch below is reached only when DepositoCorrente is null.
                    if (DepositoCorrente != null)
                        if (item.articolideposito.Where(x => x.IdDeposito == DepositoCorrente.Id).Count() == 0) daaggiungere = false;
                    if (daaggiungere)
                    {
                        // An article without depot rows still gives one result, with its depot
                        // fields left blank by LeggiSostituto.
                        if (item.articolideposito.Count() == 0)
                        {
                            ArticoliSostitutivi item1 = new ArticoliSostitutivi();
                            item1.Articolo = LeggiSostituto(item, null);
                            if (item.articolisostitutivi.Count() != 0)
                                item1.ListaArticoliSostitutivi = LeggiArticoliSostitutivi(item.articolisostitutivi, null);
                            listainv.Add(item1);
                        }
                        else
                            foreach (Libreria.Model.articolideposito item2 in item.articolideposito)
                            {
                                // The flag is reset for each depot row. For example, an article
                                // stocked in depots A and B gives two results when no depot is
                                // given, and only the B result when DepositoCorrente is B.
                                daaggiungere = true;
                                if (DepositoCorrente != null)
                                    if (item2.IdDeposito != DepositoCorrente.Id) daaggiungere = false;
                                if (daaggiungere)
                                {
                                    ArticoliSostitutivi item3 = new ArticoliSostitutivi();
                                    item3.Articolo = LeggiSostituto(item, item2);
                                    if (item.articolisostitutivi.Count() != 0)
                                        item3.ListaArticoliSostitutivi = LeggiArticoliSostitutivi(item.articolisostitutivi, item2);
                                    listainv.Add(item3);
                                }
                            }
                    }
                }
                return listainv;
            }
        }
        /// <summary>
        /// Each substitute is shown with the depot of the main article's row, not with bridator own
        /// stock rows.
        /// </summary>
        private ObservableCollection<GiacenzeSostitutivi> LeggiArticoliSostitutivi(List<Libreria.Model.articolisostitutivi> articolisostitutivi, Libreria.Model.articolideposito DepositoCorrente)
        {
            ObservableCollection<GiacenzeSostitutivi> listasostitutivi = new ObservableCollection<GiacenzeSostitutivi>();
            foreach (Libreria.Model.articolisostitutivi item in articolisostitutivi)
            {
                if (DepositoCorrente == null)
                    listasostitutivi.Add(LeggiSostituto(item.articoli_IdSostitutivo, null));
                else
                    listasostitutivi.Add(LeggiSostituto(item.articoli_IdSostitutivo, DepositoCorrente));
            }
            return listasostitutivi;
        }
        /// <summary>
        /// Turns an article into a GiacenzeSostitutivi row. With a depot row it sets the depot id,
        /// a "code-description" label and Sezionale 1; without one it sets 0, an empty label and 0.
        /// </summary>
        private GiacenzeSostitutivi LeggiSostituto(Libreria.Model.articoli itemdarec, Libreria.Model.articolideposito ad)
        {
            GiacenzeSostitutivi item1 = new GiacenzeSostitutivi();
            item1.IdArticolo = itemdarec.Id;
            item1.DescrizioneArticolo = itemdarec.Descrizione;
            if (ad != null)
            {
                item1.Iddeposito = ad.IdDeposito;
                // The code is trimmed before the dash is added, so a code "D01  " and the
                // description "Centrale" give "D01-Centrale". This line needs ad.deposito to be
                // loaded, which the Include in LeggiSostitutivi provides.
                item1.DescrizioneDeposito = ad.deposito.Codice.Trim() + "-" + ad.deposito.Descrizione;
                item1.Sezionale = 1;
            }
            else
            {
                item1.Iddeposito = 0;
                item1.DescrizioneDeposito = string.Empty;
                item1.Sezionale = 0;
            }

            return item1;
        }

        /// <summary>
        /// Returns the movement rows of one article in the current company for one request type,
        /// read with raw SQL on the context's own connection. The results are then sorted by date,
        /// number and document, all newest or highest first.
        /// </summary>
        internal ObservableCollection<ElencoMovimentimagazzino> Leggimovimenti(int? idarticolo, int? idclifor, string tiporichiesta, DateTime? finoalladata)
        {
            ObservableCollection<ElencoMovimentimagazzino> listamovimenti = new ObservableCollection<ElencoMovimentimagazzino>();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                string sql = string.Format("select movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdClifor, ");
                sql += "IdDocumentoMagazzino, TipoRigo, QuantitaImputata, PrezzoUnitarioImputato, movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, ";
                sql += "movimentimagazzinoarticoli.Sconto03, ScontoImporto ";
                sql += "from movimentimagazzinoarticoli ";
                sql += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino  ";
                sql += "inner join documentimagazzino on documentimagazzino.Id =  movimentimagazzinoarticoli.IdDocumentoMagazzino ";
                sql += "where movimentimagazzino.IdAzienda = @idazienda  and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
                // Keeps only documents dated on or after finoalladata; a null value turns the date
                // filter off.
                sql += "      and (@finoalladata is null or movimentimagazzino.DataDocumento >= @finoalladata) ";
                // A null idclifor turns this filter off, so every counterparty is included.
                sql += "      and (@idclifor is null or movimentimagazzino.IdClifor = @idclifor) ";
                // Documents whose price-search exclusion flag is set to any value other than 0 are
                // skipped; a null or 0 flag keeps them.
                sql += "      and (documentimagazzino.swEsclusioneRicercaPrezzi is null or documentimagazzino.swEsclusioneRicercaPrezzi = 0) ";
                sql += "      and documentimagazzino.TipoDocumento <> 'AF' AND documentimagazzino.TipoRichiesta = @tiporichiesta ";
                using (var command = ctx.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // All values are bound as parameters rather than pasted into the SQL text, and
                    // each null filter is tested inside the query itself.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@finoalladata", finoalladata, System.Data.DbType.DateTime));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idclifor", idclifor, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@tiporichiesta", tiporichiesta, System.Data.DbType.String));
                    // The command was created from GetDbConnection, so the connection has to be
                    // opened explicitly here. It is closed when the context is disposed at the end
                    // of the using block.
                    ctx.Database.OpenConnection();
                    // Six hundred seconds, which is ten minutes, before the command gives up.
                    command.CommandTimeout = 600;
                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            ElencoMovimentimagazzino itemarticolo = new ElencoMovimentimagazzino();
                            // DataDocumento and IdDocumentoMagazzino are cast without a DBNull
                            // check, so a NULL in either column throws InvalidCastException. The
                            // other columns keep their default value when they are NULL.
                            itemarticolo.DataDocumento = (DateTime)reader["DataDocumento"];
                            if (reader["NumeroDocumento"] != System.DBNull.Value)
                                itemarticolo.NumeroDocumento = (string)reader["NumeroDocumento"];
                            if (reader["IdClifor"] != System.DBNull.Value)
                                itemarticolo.IdClifor = (int)reader["IdClifor"];
                            itemarticolo.IdDocumento = (int)reader["IdDocumentoMagazzino"];
                            if (reader["TipoRigo"] != System.DBNull.Value)
                                itemarticolo.TipoRigo = (string)reader["TipoRigo"];
                            if (reader["QuantitaImputata"] != System.DBNull.Value)
                                itemarticolo.Quantita = (decimal)reader["QuantitaImputata"];
                            if (reader["PrezzoUnitarioImputato"] != System.DBNull.Value)
                                itemarticolo.PrezzoUnitario = (decimal)reader["PrezzoUnitarioImputato"];
                            if (reader["Sconto01"] != System.DBNull.Value)
                                itemarticolo.Sconto01 = (decimal)reader["Sconto01"];
                            if (reader["Sconto02"] != System.DBNull.Value)
                                itemarticolo.Sconto02 = (decimal)reader["Sconto02"];
                            if (reader["Sconto03"] != System.DBNull.Value)
                                itemarticolo.Sconto03 = (decimal)reader["Sconto03"];
                            if (reader["ScontoImporto"] != System.DBNull.Value)
                                itemarticolo.ScontoImporto = (decimal)reader["ScontoImporto"];
                            listamovimenti.Add(itemarticolo);
                        }
                        reader.Close();
                    }
                }
            }
            // NumeroDocumento is compared as a string, so in descending order "9" comes before
            // "10" when two rows share the same date.
            ObservableCollection<ElencoMovimentimagazzino> listafinale = new ObservableCollection<ElencoMovimentimagazzino>(listamovimenti.OrderByDescending(x => x.DataDocumento).ThenByDescending(z => z.NumeroDocumento).ThenByDescending(y => y.DocumentoMagazzino));
            return listafinale;
        }
    }
}
