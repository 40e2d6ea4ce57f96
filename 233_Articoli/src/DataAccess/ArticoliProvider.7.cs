/*
 * Handles database reads and writes for articles. It updates an article's prices and optional
 * barcode, reads a deposit record, and builds an article's stock ledger from two raw SQL queries.
 * It also reads and edits translations, upserts units of measure, producers and product groups,
 * and copies a whole company's articles into the current company. Every method opens and disposes
 * its own LibreriaDBContext, so no tracked state is shared between calls. Entities and model
 * objects are mapped with GestioneDB.CopiaProprieta, and changes are saved either through
 * GestioneDB.Salvadati, which returns a success flag, or through Context.SaveChanges directly.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using LibreriaMagazzino.Model;
using GestioneAnagrafica.Model;
using Articoli.Model;
using System.Data.Common;
using Microsoft.EntityFrameworkCore;
using Produttori = LibreriaMagazzino.Model.Produttori;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Writes the edited purchase price, sale price, product group and lot flag from
        /// articolomodificaprezzo onto the stored article with the same Id, and can insert or
        /// update one barcode in the same save.
        /// </summary>
        internal void AggiornaPrezzi(ArticoliStampa articolomodificaprezzo)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                // The row is loaded through the context, so the assignments below are tracked and
                // written when the context is saved.
                articoli datidb = Context.articoli.FirstOrDefault(z => z.Id == articolomodificaprezzo.Id);

                datidb.PrezzoAcquisto = articolomodificaprezzo.PrezzoAcquisto;
                datidb.PrezzoVendita = articolomodificaprezzo.PrezzoVendita;
                datidb.IdGruppoMerce = articolomodificaprezzo.IdGruppoMerce;
                datidb.swLotti = articolomodificaprezzo.swLotti;

                // The barcode is touched only when both bridator type and bridator code are filled in; if
                // either is empty, the existing barcodes are left as they are.
                if (!string.IsNullOrEmpty(articolomodificaprezzo.TipoBarCode) && !string.IsNullOrEmpty(articolomodificaprezzo.Barcode))
                {
                    // Starts as a fresh row. When IdBarcode is set, it is replaced by the existing
                    // barcode with that Id. Otherwise the fresh row is linked to the article
                    // through IdArticolo.
                    articolibarcode barcodetoadd = new articolibarcode();
                    if (!articolomodificaprezzo.IdBarcode.IsNullOrZero())
                        barcodetoadd = Context.articolibarcode.FirstOrDefault(x => x.Id == articolomodificaprezzo.IdBarcode);
                    else
                        barcodetoadd.IdArticolo = articolomodificaprezzo.Id;

                    // Type and code are written in both cases, so an existing barcode is
                    // overwritten rather than duplicated.
                    barcodetoadd.TipoBarCode = articolomodificaprezzo.TipoBarCode;
                    barcodetoadd.BarCode = articolomodificaprezzo.Barcode;

                    // Only a new barcode needs Add; a row loaded from the context is already
                    // tracked, so bridator changed fields are saved by the same Salvadati call.
                    if (barcodetoadd.Id == 0)
                        Context.articolibarcode.Add(barcodetoadd);
                }

                // One save commits the article fields and the barcode together. The success flag
                // returned by Salvadati is not checked here.
                GestioneDB.Salvadati(Context);
            }
        }

        /// <summary>
        /// Returns an empty Articolideposito, never null, when no record has that Id; callers must
        /// tell "not found" apart from a real record by bridator default fields.
        /// </summary>
        internal Articolideposito GetDepositoArticolo(int iddeposito)
        {
            // Created before the query so the method has an object to return even when no row
            // matches.
            Articolideposito elemento = new Articolideposito();

            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                articolideposito datidb = Context.articolideposito.FirstOrDefault(z => z.Id == iddeposito);

                if (datidb != null)
                    GestioneDB.CopiaProprieta(datidb, elemento);
            }

            return elemento;
        }

        /// <summary>
        /// Builds the stock ledger of one article in one deposit for fiscal year esercizio and
        /// section sezionale. The first row is the opening inventory from giacenze, followed by
        /// every movement up to giacenzadatafine in delivery-date order.
        /// </summary>
        internal ObservableCollection<ListaMovimentiArticolo> LeggiMovimentiArticolo(int idarticolo, int iddeposito, int esercizio, short sezionale, byte? cifredecimaliprezzo, DateTime giacenzadatafine)
        {
            ObservableCollection<ListaMovimentiArticolo> lista = new ObservableCollection<ListaMovimentiArticolo>();

            string SQL = string.Empty;

            // Opening quantity and value for the year come from giacenze, matched to the article
            // and deposit through articolideposito.
            SQL += "select InizialeQuantita, InizialeValore from giacenze ";
            SQL += "inner join articolideposito on articolideposito.Id = giacenze.IdArticoloDeposito ";
            SQL += "where Esercizio = @esercizio and IdArticolo = @idarticolo and IdDeposito = @iddeposito and Sezionale = @sezionale ";

            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                using (DbCommand dbCommand = Context.Database.GetDbConnection().CreateCommand())
                {
                    dbCommand.CommandText = SQL;
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    // sezionale is a short but is sent as Int32.
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, DbType.Int32));

                    // The command uses the context's own connection, so that connection must be
                    // opened explicitly before ExecuteReader.
                    Context.Database.OpenConnection();

                    using (System.Data.Common.DbDataReader dataReader = dbCommand.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            ListaMovimentiArticolo itemdalista = new ListaMovimentiArticolo();
                            // The opening row is dated January 1 of year esercizio, and its
                            // delivery date matches so it sorts alongside the movements.
                            itemdalista.DataDocumento = new DateTime(esercizio, 1, 1);
                            itemdalista.DataConsegnaMerce = itemdalista.DataDocumento;
                            itemdalista.Descrizione = "Inventario";
                            // Opening stock is shown in the purchase columns, and a database NULL
                            // leaves the field unset.
                            if (dataReader["InizialeQuantita"] != DBNull.Value) itemdalista.AcquistoQuantita = (decimal)dataReader["InizialeQuantita"];
                            if (dataReader["InizialeValore"] != DBNull.Value) itemdalista.AcquistoTotale = (decimal)dataReader["InizialeValore"];
                            // A unit price is derived only when both value and quantity are
                            // non-zero, which avoids dividing by zero. For example, value 150 and
                            // quantity 12 give 12.5 before Arrotonda. In this case
                            // cifredecimaliprezzo must have a value, because .Value is read.
                            if (!itemdalista.AcquistoTotale.IsNullOrZero() && !itemdalista.AcquistoQuantita.IsNullOrZero())
                                itemdalista.AcquistoPrezzoUnitario = (itemdalista.AcquistoTotale / itemdalista.AcquistoQuantita).Value.Arrotonda((int)cifredecimaliprezzo.Value);

                            lista.Add(itemdalista);
                            // Only the first matching giacenze row is used, so at most one opening
                            // row is added.
                            break;
                        }
                        dataReader.Close();
                    }
                }
            }

            // The second query opens bridator own context. Bridator rows are appended after the opening row,
            // so the opening stock stays first.
            SQL = string.Empty;
            SQL += "select DataDocumento, DataConsegnaMerce, ";
            SQL += "       documentimagazzino.Descrizione, EsistenzaQuantita, ";
            // The database computes the unit price per movement as taxable total divided by
            // quantity.
            SQL += "       Quantita, movimentimagazzinoarticoli.TotaleImponibile / Quantita as PrezzoUnitario, movimentimagazzinoarticoli.TotaleImponibile ";
            SQL += "from movimentimagazzinoarticoli ";
            SQL += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
            SQL += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
            SQL += "where movimentimagazzinoarticoli.IdDeposito = @iddeposito and movimentimagazzinoarticoli.IdArticolo = @idarticolo ";
            // Only movements whose delivery date falls in calendar year esercizio and that carry a
            // stock direction are read. Rows with a NULL EsistenzaQuantita are excluded.
            SQL += "      and YEAR(DataConsegnaMerce) = @esercizio and EsistenzaQuantita is not null ";
            SQL += "      and sezionale = @sezionale and DataConsegnaMerce <= @datafine ";
            SQL += "order  by DataConsegnaMerce";

            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                using (DbCommand dbCommand = Context.Database.GetDbConnection().CreateCommand())
                {
                    dbCommand.CommandText = SQL;
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@iddeposito", iddeposito, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@esercizio", esercizio, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@sezionale", sezionale, DbType.Int32));
                    // Movements after giacenzadatafine are excluded, so the ledger stops at that
                    // date.
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", giacenzadatafine, DbType.DateTime));

                    Context.Database.OpenConnection();

                    using (System.Data.Common.DbDataReader dataReader = dbCommand.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            ListaMovimentiArticolo itemdalista = new ListaMovimentiArticolo();
                            itemdalista.DataDocumento = (DateTime)dataReader["DataDocumento"];
                            itemdalista.DataConsegnaMerce = (DateTime)dataReader["DataConsegnaMerce"];
                            itemdalista.Descrizione = (string)dataReader["Descrizione"];
                            itemdalista.EsistenzaQuantita = (string)dataReader["EsistenzaQuantita"];

                            // A "+" movement is a stock increase, so it fills the purchase
                            // quantity, unit price and total.
                            if (itemdalista.EsistenzaQuantita == "+")
                            {
                                if (dataReader["Quantita"] != DBNull.Value) itemdalista.AcquistoQuantita = (decimal)dataReader["Quantita"];
                                if (dataReader["PrezzoUnitario"] != DBNull.Value) itemdalista.AcquistoPrezzoUnitario = (decimal)dataReader["PrezzoUnitario"];
                                if (dataReader["TotaleImponibile"] != DBNull.Value) itemdalista.AcquistoTotale = (decimal)dataReader["TotaleImponibile"];
                            }
                            else if (itemdalista.EsistenzaQuantita == "-")
                            {
                                // A "-" movement fills only the sale quantity. Any other direction
                                // value is still added, with no quantities.
                                if (dataReader["Quantita"] != DBNull.Value) itemdalista.VenditaQuantita = (decimal)dataReader["Quantita"];
                            }

                            // Rows are appended in the query's delivery-date order after the
                            // opening row.
                            lista.Add(itemdalista);
                        }

                        dataReader.Close();
                    }
                }
            }

            return lista;
        }

        /// <summary>
        /// Returns every translation stored for article idarticolo as a model object, with the
        /// language's description taken from listalingue.
        /// </summary>
        internal ObservableCollection<Traduzioni> CaricaTraduzioni(int idarticolo, ObservableCollection<Lingue> listalingue)
        {
            ObservableCollection<Traduzioni> listatraduzioni = new ObservableCollection<Traduzioni>();

            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                List<traduzioni> listadati = Context.traduzioni.Where(Ttrad => Ttrad.IdArticoli == idarticolo).Select(Ttrad => Ttrad).ToList();
                foreach (traduzioni itemdarec in listadati)
                {
                    Traduzioni itemtrad = new Traduzioni();
                    itemtrad.Id = itemdarec.Id;
                    itemtrad.CodiceLingua = itemdarec.CodiceLingua;
                    itemtrad.IdArticoli = itemdarec.IdArticoli;
                    // First throws if a translation's CodiceLingua is missing from listalingue, so
                    // the list must contain every language code used by the article.
                    itemtrad.DescrizioneLingua = listalingue.First(x => x.Codice == itemtrad.CodiceLingua).Descrizione;
                    itemtrad.Descrizione = itemdarec.Descrizione;
                    itemtrad.DescrizioneAggiuntiva = itemdarec.DescrizioneAggiuntiva;
                    listatraduzioni.Add(itemtrad);
                }
            }

            return listatraduzioni;
        }

        /// <summary>
        /// Inserts or updates one translation by Id, then writes the database key back to
        /// itemdarec.
        /// </summary>
        internal void AggiornaTraduzione(Traduzioni itemdarec)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                traduzioni itemdb;
                itemdb = Context.traduzioni.FirstOrDefault(z => z.Id == itemdarec.Id);

                // An Id of 0, or one with no stored row, produces a new row instead of an update.
                if (itemdb == null)
                {
                    itemdb = new traduzioni();
                    Context.traduzioni.Add(itemdb);
                }

                GestioneDB.CopiaProprieta(itemdarec, itemdb);

                Context.SaveChanges();
                // The key is available only after SaveChanges, so a new translation receives its
                // generated Id here.
                itemdarec.Id = itemdb.Id;
            }
        }

        /// <summary>
        /// Deletes the translation with the item's Id. Nothing happens when no such row exists.
        /// </summary>
        internal void CancellaTraduzione(Traduzioni itemdacanc)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                traduzioni itemdb;
                itemdb = Context.traduzioni.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemdb != null)
                {
                    Context.traduzioni.Remove(itemdb);
                    Context.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Upserts a unit of measure: Id 0 inserts a new row, and any other Id must already exist
        /// because First throws otherwise.
        /// </summary>
        internal void AggiornaUm(Unitamisure unitamisura)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                unitamisure unitamisuradb;
                if (unitamisura.Id == 0)
                    unitamisuradb = new unitamisure();
                else
                    unitamisuradb = Context.unitamisure.First(x => x.Id == unitamisura.Id);

                GestioneDB.CopiaProprieta(unitamisura, unitamisuradb);

                // The Add comes after CopiaProprieta, so the new entity enters the context with
                // its fields already filled in.
                if (unitamisura.Id == 0) Context.unitamisure.Add(unitamisuradb);

                bool salvataggioriuscito = GestioneDB.Salvadati(Context);

                if (salvataggioriuscito)
                {
                    // If the key is still 0 after a successful save, the entity is removed, saved,
                    // re-added and saved again, so that a generated key can be read before it is
                    // copied back.
                    if (unitamisuradb.Id == 0)
                    {
                        Context.unitamisure.Remove(unitamisuradb);

                        Context.SaveChanges();

                        Context.unitamisure.Add(unitamisuradb);

                        Context.SaveChanges();
                    }

                    // The caller's object receives the key only when Salvadati reports success.
                    unitamisura.Id = unitamisuradb.Id;
                }
            }
        }

        /// <summary>
        /// Upserts a producer. IsNullOrZero treats a null or zero Id as new, and any other Id must
        /// already exist.
        /// </summary>
        internal void AggiornaProduttore(Produttori produttore)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                produttori produttoredb;
                if (produttore.Id.IsNullOrZero())
                    produttoredb = new produttori();
                else
                    produttoredb = Context.produttori.First(x => x.Id == produttore.Id);

                GestioneDB.CopiaProprieta(produttore, produttoredb);

                // Checks the caller's Id again, because CopiaProprieta may have changed
                // produttoredb but does not change produttore.
                if (produttore.Id.IsNullOrZero()) Context.produttori.Add(produttoredb);

                bool salvataggioriuscito = GestioneDB.Salvadati(Context);

                if (salvataggioriuscito)
                {
                    // Same as in AggiornaUm: when the key is still 0 after a successful save, the
                    // entity is removed, re-added and saved twice before bridator key is copied back.
                    if (produttoredb.Id == 0)
                    {
                        Context.produttori.Remove(produttoredb);
                        Context.SaveChanges();
                        Context.produttori.Add(produttoredb);
                        Context.SaveChanges();
                    }

                    produttore.Id = produttoredb.Id;
                }
            }
        }

        /// <summary>
        /// Upserts a product group with the same steps as AggiornaUm. Id 0 inserts, and any other
        /// Id must already exist.
        /// </summary>
        internal void AggiornaGruppo(GruppiMerceologici gruppo)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                gruppimerce gruppodb;
                if (gruppo.Id == 0)
                    gruppodb = new gruppimerce();
                else
                    gruppodb = Context.gruppimerce.First(x => x.Id == gruppo.Id);

                GestioneDB.CopiaProprieta(gruppo, gruppodb);

                if (gruppo.Id == 0) Context.gruppimerce.Add(gruppodb);

                bool salvataggioriuscito = GestioneDB.Salvadati(Context);

                if (salvataggioriuscito)
                {
                    // A key still 0 after a successful save causes the same remove, save, re-add
                    // and save sequence as in AggiornaUm.
                    if (gruppodb.Id == 0)
                    {
                        Context.gruppimerce.Remove(gruppodb);
                        Context.SaveChanges();
                        Context.gruppimerce.Add(gruppodb);
                        Context.SaveChanges();
                    }

                    gruppo.Id = gruppodb.Id;
                }
            }
        }

        /// <summary>
        /// Always adds the group as a new row, whatever itemdarec.Id holds. It returns whether
        /// Salvadati succeeded, and the new key is copied back only on success.
        /// </summary>
        public bool AggiornaGrumer(GruppiMerceologici itemdarec)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                gruppimerce itemdarec1 = new gruppimerce();
                GestioneDB.CopiaProprieta(itemdarec, itemdarec1);

                Context.gruppimerce.Add(itemdarec1);

                bool completato = GestioneDB.Salvadati(Context);

                if (completato)
                {
                    // Same zero-key handling as in AggiornaGruppo.
                    if (itemdarec1.Id == 0)
                    {
                        Context.gruppimerce.Remove(itemdarec1);

                        Context.SaveChanges();

                        Context.gruppimerce.Add(itemdarec1);

                        Context.SaveChanges();
                    }

                    itemdarec.Id = itemdarec1.Id;
                }

                return completato;
            }
        }

        /// <summary>
        /// Copies every article of company idazienda into the current company, together with bridator
        /// fees and bridator departments. The departments are reassigned to the current company's first
        /// accommodation structure.
        /// </summary>
        internal void ArticoliImporta(int idazienda)
        {
            using (LibreriaDBContext Context = new LibreriaDBContext())
            {
                // Takes the first accommodation structure of the current company. First throws if
                // the current company has none.
                int idstruttura = Context.strutturericettive.First(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente).Id;

                // Each source article is loaded together with its fee and department rows in one
                // query, then materialised with ToList before any inserts begin.
                List<Tuple<articoli, IEnumerable<serviziquote>, IEnumerable<servizireparti>>> elementi
                    = Context.articoli.Where(Tarticoli => Tarticoli.IdAziende == idazienda)
                    .Select(Tarticoli => new Tuple<articoli, IEnumerable<serviziquote>, IEnumerable<servizireparti>>(Tarticoli,
                                                                                                                     Tarticoli.serviziquote.Select(Tquote => Tquote),
                                                                                                                     Tarticoli.servizireparti.Select(Treparti => Treparti))).ToList();

                foreach (Tuple<articoli, IEnumerable<serviziquote>, IEnumerable<servizireparti>> itemdelenco in elementi)
                {
                    Articoli.Model.Articoli tempelemento = new Articoli.Model.Articoli();
                    GestioneDB.CopiaProprieta(itemdelenco.Item1, tempelemento);
                    // Resetting Id to 0 makes the copy a new row, and IdAziende moves it to the
                    // current company, which must be set because .Value is read.
                    tempelemento.Id = 0;
                    tempelemento.IdAziende = InfoGlobali.IdAziendaCorrente.Value;

                    // Properties flow from the source entity to the Articoli model and then to a
                    // new entity, so only what CopiaProprieta maps between those types is carried
                    // over.
                    articoli item1 = new articoli();
                    GestioneDB.CopiaProprieta(tempelemento, item1);

                    Context.articoli.Add(item1);
                    // Each article is saved on bridator own so that item1.Id holds the new key before
                    // bridator child rows reference it through IdServizio.
                    Context.SaveChanges();

                    foreach (serviziquote itemquote in itemdelenco.Item2)
                    {
                        // Each fee is copied with a new key and attached to the newly saved
                        // article through IdServizio.
                        Articoli.Model.Serviziquote tempelemento1 = new Articoli.Model.Serviziquote();
                        GestioneDB.CopiaProprieta(itemquote, tempelemento1);

                        tempelemento1.Id = 0;
                        // item1.Id already holds the new article key, because SaveChanges ran just
                        // above.
                        tempelemento1.IdServizio = item1.Id;

                        serviziquote item1quote = new serviziquote();
                        GestioneDB.CopiaProprieta(tempelemento1, item1quote);
                        Context.serviziquote.Add(item1quote);
                    }

                    foreach (servizireparti itemreparti in itemdelenco.Item3)
                    {
                        Articoli.Model.Servizireparti tempelemento1 = new Articoli.Model.Servizireparti();
                        GestioneDB.CopiaProprieta(itemreparti, tempelemento1);

                        tempelemento1.Id = 0;
                        // Unlike fees, departments also receive the target structure chosen at the
                        // start.
                        tempelemento1.IdStrutturaRicettiva = idstruttura;
                        tempelemento1.IdServizio = item1.Id;

                        servizireparti item1reparti = new servizireparti();
                        GestioneDB.CopiaProprieta(tempelemento1, item1reparti);
                        Context.servizireparti.Add(item1reparti);
                    }
                }

                // Fees and departments of the last article are committed by this final save. Those
                // of earlier articles are written by the next article's SaveChanges.
                GestioneDB.Salvadati(Context);
            }
        }
    }
}
