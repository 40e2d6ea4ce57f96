/*
 * Reads warehouse settings, lookup tables, articles, barcodes and company print data from the
 * database and turns them into UI model objects, most often ObservableCollections. Each method
 * opens its own LibreriaDBContext in a using block and disposes it before returning, so no context
 * or connection is shared between calls. The only shared state the methods read is
 * InfoGlobali.IdAziendaCorrente, which limits deposits, articles, client article codes and company
 * data to the current company. Some methods query EF Core entity sets with LINQ and copy the
 * entities into models with GestioneDB.CopiaProprieta or by hand. Others run raw SQL through a
 * DbCommand on the context's connection, with parameters from Varie.ImpostaParametro, and read
 * columns by name with DBNull checks. GetArticoli(int?, collection) works on a list such as the
 * one the parameterless GetArticoli returns.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Media;
using unitamisure = Libreria.Model.unitamisure;

namespace LibreriaMagazzino.DataAccess
{
    /// <summary>
    /// Stateless static class: every method creates and disposes its own context, so calls can be
    /// made in any order and each result reflects the database at the time of the call.
    /// </summary>
    public static class ArchiviProvider
    {
        /// <summary>
        /// Returns the warehouse settings held in the row with Id 1 and applies defaults in two
        /// layers. If the row is missing, it is created with defaults and saved. After the copy
        /// into Dgmagazzino, any null, zero or empty field gets a default again. This second layer
        /// also covers existing rows with blank columns, and it is the only place where
        /// CifreDecimaliPrezzoIvato, CifreDecimaliValoriAccise and NrCifreContatoreArticoli get
        /// defaults.
        /// </summary>
        public static Dgmagazzino GetDgMagazzino()
        {
            Dgmagazzino dgmagazzino = new Dgmagazzino();

            dgmagazzino dgmagazzinoModel;
            using (LibreriaDBContext DNA = new LibreriaDBContext())
            {
                // Only the row with Id 1 is read. Any other rows in dgmagazzino are ignored.
                dgmagazzinoModel = DNA.dgmagazzino.FirstOrDefault(x => x.Id == 1);
                if (dgmagazzinoModel == null)
                {
                    dgmagazzinoModel = new dgmagazzino();
                    dgmagazzinoModel.Id = 1;
                    dgmagazzinoModel.CifreDecimaliPrezzo = 5;
                    dgmagazzinoModel.CifreDecimaliQuantita = 5;
                    dgmagazzinoModel.BarCodeEAN13Prefisso = 3;
                    dgmagazzinoModel.BarCodeEAN13Produttore = 2;
                    dgmagazzinoModel.BarCodeEAN13Taglia = 2;
                    dgmagazzinoModel.BarCodeEAN13Variante = 1;
                    dgmagazzinoModel.BarCodeEAN13Colore = 4;
                    // LeggiCodiceIVA22 returns null when no VAT code "22" exists. The field then
                    // stays null here and the second default pass below tries the lookup again.
                    dgmagazzinoModel.CodiceIvaArticoli = LeggiCodiceIVA22();
                    dgmagazzinoModel.UtilizzoSezionali = true;
                    // The last closing year defaults to the year before the current calendar year,
                    // cast to short to fit the column.
                    dgmagazzinoModel.AnnoUltimaChiusura = (short)(DateTime.Today.Year - 1);
                    dgmagazzinoModel.TipoCostoUltimoVisualizzato = "U";
                    dgmagazzinoModel.swAggiornaPrezziNetti = false;
                    dgmagazzinoModel.CostoUltimoPrezzoArticolo = "CU";
                    dgmagazzinoModel.swAttivazioneContatoreArticoli = false;
                    dgmagazzinoModel.swStampadescrizioneAggiuntivaArticoliDoc = false;
                    DNA.dgmagazzino.Add(dgmagazzinoModel);
                    // The new row is added and passed to GestioneDB.Salvadati while the context is
                    // still open, before the copy below.
                    GestioneDB.Salvadati(DNA);
                }
                // The defaults after this point act only on the returned Dgmagazzino. They are
                // never written back to the entity or the database, so they are applied again on
                // every call.
                GestioneDB.CopiaProprieta<dgmagazzino, Dgmagazzino>(dgmagazzinoModel, dgmagazzino);
            }
            // IsNullOrZero treats a stored 0 the same as null, so a configured 0 decimal digits
            // cannot survive: it always becomes 5.
            if (dgmagazzino.CifreDecimaliPrezzo.IsNullOrZero())
                dgmagazzino.CifreDecimaliPrezzo = 5;
            if (dgmagazzino.CifreDecimaliQuantita.IsNullOrZero())
                dgmagazzino.CifreDecimaliQuantita = 5;
            // VAT-inclusive prices default to 2 decimals, unlike plain prices and quantities,
            // which default to 5. This default is set only here, not when the row is created.
            if (dgmagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero())
                dgmagazzino.CifreDecimaliPrezzoIvato = 2;
            if (dgmagazzino.CifreDecimaliValoriAccise.IsNullOrZero())
                dgmagazzino.CifreDecimaliValoriAccise = 5;
            if (dgmagazzino.BarCodeEAN13Prefisso.IsNullOrZero())
                dgmagazzino.BarCodeEAN13Prefisso = 3;
            if (dgmagazzino.BarCodeEAN13Produttore.IsNullOrZero())
                dgmagazzino.BarCodeEAN13Produttore = 2;
            if (dgmagazzino.BarCodeEAN13Taglia.IsNullOrZero())
                dgmagazzino.BarCodeEAN13Taglia = 2;
            if (dgmagazzino.BarCodeEAN13Variante.IsNullOrZero())
                dgmagazzino.BarCodeEAN13Variante = 1;
            if (dgmagazzino.BarCodeEAN13Colore.IsNullOrZero())
                dgmagazzino.BarCodeEAN13Colore = 4;
            // An empty string counts as missing, like null, so the VAT code lookup can run twice
            // in one call when the row was just created without code "22".
            if (string.IsNullOrEmpty(dgmagazzino.CodiceIvaArticoli))
                dgmagazzino.CodiceIvaArticoli = LeggiCodiceIVA22();
            // Boolean switches are checked only against null, so a stored false is kept and only a
            // missing value becomes the default.
            if (dgmagazzino.UtilizzoSezionali == null)
                dgmagazzino.UtilizzoSezionali = true;
            if (dgmagazzino.AnnoUltimaChiusura.IsNullOrZero())
                dgmagazzino.AnnoUltimaChiusura = (short)(DateTime.Today.Year - 1);
            if (dgmagazzino.swAggiornaPrezziNetti == null)
                dgmagazzino.swAggiornaPrezziNetti = false;
            if (string.IsNullOrEmpty(dgmagazzino.TipoCostoUltimoVisualizzato))
                dgmagazzino.TipoCostoUltimoVisualizzato = "U";
            if (string.IsNullOrEmpty(dgmagazzino.CostoUltimoPrezzoArticolo))
                dgmagazzino.CostoUltimoPrezzoArticolo = "CU";
            if (dgmagazzino.swAttivazioneContatoreArticoli == null)
                dgmagazzino.swAttivazioneContatoreArticoli = false;
            // The article counter length has no default at row creation and gets 5 only in this
            // pass.
            if (dgmagazzino.NrCifreContatoreArticoli.IsNullOrZero())
                dgmagazzino.NrCifreContatoreArticoli = 5;
            if (dgmagazzino.swStampadescrizioneAggiuntivaArticoliDoc == null)
                dgmagazzino.swStampadescrizioneAggiuntivaArticoliDoc = false;
            return dgmagazzino;
        }
        /// <summary>
        /// Looks up the VAT code whose Codice equals "22" and returns that same Codice. The result
        /// is therefore either "22" or null, so the call in effect checks whether that code exists
        /// in codiciiva.
        /// </summary>
        private static string LeggiCodiceIVA22()
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // This fresh instance is replaced at once by the query result. When FirstOrDefault
                // finds nothing, codice becomes null.
                codiciiva codice = new codiciiva();
                codice = context.codiciiva.FirstOrDefault(x => x.Codice == "22");
                if (codice != null)
                    return codice.Codice;
                else
                    return null;
            }
        }
        /// <summary>
        /// Lists every warehouse document type, with no company filter and in database order. For
        /// each document that names an alternative numerator, the referenced document's Codice is
        /// looked up separately, so the number of queries grows with the number of such documents.
        /// </summary>
        public static ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<Documentimagazzino> col = new ObservableCollection<Documentimagazzino>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (documentimagazzino docmagazzino in context.documentimagazzino)
                {
                    Documentimagazzino documento = new Documentimagazzino();
                    GestioneDB.CopiaProprieta<documentimagazzino, Documentimagazzino>(docmagazzino, documento);
                    // A document with a null NumeratoreAlternativo keeps
                    // CodiceNumeratoreAlternativo unset, with no extra query.
                    if (docmagazzino.NumeratoreAlternativo != null)
                        documento.CodiceNumeratoreAlternativo = LeggiDocumentoAlternativo(docmagazzino.NumeratoreAlternativo);
                    col.Add(documento);
                }
            }
            return col;
        }
        /// <summary>
        /// Returns the Codice of the document with the given id, using a separate context from the
        /// caller's loop. First throws InvalidOperationException when no document has that id, and
        /// the exception propagates out of GetDocumentiMagazzino.
        /// </summary>
        private static string LeggiDocumentoAlternativo(int? id)
        {
            string codice = null;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                codice = context.documentimagazzino.First(x => x.Id == id).Codice;
            }
            return codice;
        }
        /// <summary>
        /// Returns every unit of measure copied into Unitamisure, in database order and unsorted,
        /// unlike producers or deposits.
        /// </summary>
        public static ObservableCollection<Unitamisure> GetUnitaMisure()
        {
            ObservableCollection<Unitamisure> col = new ObservableCollection<Unitamisure>();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (unitamisure unit in context.unitamisure)
                {
                    Unitamisure uni = new Unitamisure();
                    GestioneDB.CopiaProprieta<unitamisure, Unitamisure>(unit, uni);
                    col.Add(uni);
                }
            }
            return col;
        }
        /// <summary>
        /// Copies five producer fields by hand, not with CopiaProprieta. The list is then sorted by
        /// Descrizione.
        /// </summary>
        public static ObservableCollection<Produttori> GetProduttori()
        {
            var collection = new ObservableCollection<Produttori>();
            Produttori oCollection = new Produttori();
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                foreach (produttori produt in context.produttori)
                {
                    oCollection = new Produttori();
                    oCollection.Id = produt.Id;
                    oCollection.Codice = produt.Codice;
                    oCollection.Descrizione = produt.Descrizione;
                    oCollection.PrefissoBarCodeTaglieColori = produt.PrefissoBarCodeTaglieColori;
                    oCollection.Sigla = produt.Sigla;
                    collection.Add(oCollection);
                }
            }
            // OrderBy builds a new sorted collection. Producers with equal descriptions keep their
            // database order because LINQ ordering is stable.
            var query = new ObservableCollection<Produttori>(collection.OrderBy(o => o.Descrizione));
            return query;
        }
        /// <summary>
        /// Returns the deposits of the current company, each enriched with the code, id and site of
        /// its linked activity when there is one, sorted by Descrizione.
        /// </summary>
        public static ObservableCollection<Deposito> GetDepositi()
        {
            var collection = new ObservableCollection<Deposito>();
            collection.Clear();
            Deposito oCollection = new Deposito();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The inner from over aziendeattivita with DefaultIfEmpty forms a left join: a
                // deposit with no matching activity still yields a row, with attivita null.
                var ListaDepositi = from Tdepositi in DNROC.deposito
                                    from attivita in DNROC.aziendeattivita.Where(x => (int?)x.Id == Tdepositi.IdAziendeAttivita).DefaultIfEmpty()
                                    where Tdepositi.IdAziende == InfoGlobali.IdAziendaCorrente
                                    select new { deposito = Tdepositi, attivita };
                foreach (var row in ListaDepositi.ToList())
                {
                    oCollection = new Deposito();
                    oCollection.Id = row.deposito.Id;
                    oCollection.IdAziendeAttivita = (int)row.deposito.IdAziende;
                    oCollection.Codice = row.deposito.Codice;
                    oCollection.Descrizione = row.deposito.Descrizione;
                    // When an activity is joined, its Codice and Id replace the activity fields.
                    // IdSede is copied only when it is neither null nor 0, so a deposit keeps the
                    // default IdSede otherwise.
                    if (row.attivita != null)
                    {
                        oCollection.CodiceAttivita = row.attivita.Codice;
                        oCollection.IdAziendeAttivita = row.attivita.Id;
                        if (!row.attivita.IdSede.IsNullOrZero())
                            oCollection.IdSede = row.attivita.IdSede;
                    }
                    oCollection.swHtlIncidenzaColazione = row.deposito.swHtlIncidenzaColazione;
                    oCollection.swHtlIncidenzaPranzo = row.deposito.swHtlIncidenzaPranzo;
                    oCollection.swHtlIncidenzaCena = row.deposito.swHtlIncidenzaCena;
                    oCollection.swDepositoPrincipale = row.deposito.swDepositoPrincipale;
                    oCollection.swDepositoMateriePrime = row.deposito.swDepositoMateriePrime;
                    oCollection.swDepositoSemilavorati = row.deposito.swDepositoSemilavorati;
                    oCollection.HaccpProcedura = row.deposito.HaccpProcedura;
                    oCollection.HaccpScheda = row.deposito.HaccpScheda;
                    oCollection.DataFineUtilizzo = row.deposito.DataFineUtilizzo;
                    oCollection.Reparto01 = row.deposito.Reparto01;
                    oCollection.Reparto02 = row.deposito.Reparto02;
                    oCollection.Reparto03 = row.deposito.Reparto03;
                    oCollection.Reparto04 = row.deposito.Reparto04;
                    oCollection.Reparto05 = row.deposito.Reparto05;
                    oCollection.Reparto06 = row.deposito.Reparto06;
                    oCollection.Reparto07 = row.deposito.Reparto07;
                    oCollection.Reparto08 = row.deposito.Reparto08;
                    oCollection.Reparto09 = row.deposito.Reparto09;
                    oCollection.Reparto10 = row.deposito.Reparto10;
                    collection.Add(oCollection);
                }
            }

            // The deposits are sorted by Descrizione into a new collection, and the unsorted one
            // is dropped.
            var query = new ObservableCollection<Deposito>(collection.OrderBy(o => o.Descrizione));
            return query;
        }
        /// <summary>
        /// Sends two SELECTs in one batch: first the article row, then bridator extra units of measure.
        /// The reader must visit them in that order. An unknown id returns an Articoli with default
        /// values and an empty ListaUnitaMisure.
        /// </summary>
        public static Articoli GetArticolo(int idarticolo)
        {
            Articoli articolo = new Articoli();
            articolo.ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();
            // The batch is T-SQL (select top 1). Both statements filter on the same @idarticolo,
            // so the article row and its extra units always refer to the same id.
            string condition = string.Format("select top 1 articoli.Id, articoli.Codice, articoli.IdProduttore, articoli.Descrizione, articoli.DescrizioneAggiuntiva, articoli.DescrizioneRegistratoreCassa, ");
            condition += "articoli.IdGruppoMerce, articoli.IdSottocontoVendita, articoli.IdSottocontoAcquisti, articoli.IdUnitaMisura, articoli.MesiScadenzaVendita, ";
            condition += "articoli.CodiceIva, articoli.DataFineUtilizzo, articoli.PesoLordo, articoli.PesoNetto, articoli.Volume, articoli.ComposizioneColli, articoli.CoefficienteColli, articoli.PezziPerConfezione, ";
            condition += "articoli.CoefficienteVendita, articoli.RicaricaMinima, articoli.TipoCarico, articoli.CoefficienteCarico, articoli.TipoScarico, articoli.CoefficienteScarico, articoli.swPrezziIvati, articoli.PrezzoVendita, articoli.swPrezzoPezzi, ";
            condition += "articoli.IdCategoriaScontoVendita, articoli.PrezzoAcquisto, articoli.IdCategoriaScontoAcquisti, articoli.IdCategoriaProvvigionale, articoli.TipoArticolo, ";
            condition += "articoli.IdArticoloFatturaDifferita, articoli.IdDepositoPreferenziale, articoli.FitoNumeroRegistrazione, articoli.AnniRinnovo, articoli.GestioneScadenze, ";
            condition += "articoli.GestioneMatricole, articoli.swLotti, articoli.swLottoAutomatico ,articoli.IdFornitoreAbituale, articoli.AreaGeografica, articoli.AnnoProduzione, articoli.Capacita, articoli.htlTipoServizio, articoli.htlswVenditaPeso, ";
            condition += "articoli.swCodiceIvaServiziAlberghieri, articoli.CodiceCatalogo, articoli.swRichiestaDescrizioneAggiuntiva, articoli.UtfCapacita, articoli.UtfGrado01, articoli.UtfGrado02, articoli.UtfArticolo, ";
            condition += "articoli.UtfFamiglia, articoli.UtfTipoContrassegno, articoli.UtfTaglioContrassegno, articoli.UtfswIGP, articoli.sianswSfuso, articoli.sianswBiologico, articoli.sianMacroArea, articoli.sianOrigineSpecifica, ";
            condition += "articoli.ConaiTipo, articoli.ConaiPeso, articoli.swLottoDataCarico, articoli.IdArticoloSian, articoli.swLottiSoloDataCarico, articoli.NomeScientifico, articoli.swEscludiScontrino ";
            condition += "from articoli ";
            condition += "where articoli.Id = @idarticolo; ";
            condition += "select articoliunitamisure.Id, articoliunitamisure.IdArticolo, articoliunitamisure.IdUnitaMisure, articoliunitamisure.TipoCarico, articoliunitamisure.CoefficienteCarico, ";
            condition += "articoliunitamisure.TipoScarico, articoliunitamisure.CoefficienteScarico ";
            condition += "from articoliunitamisure ";
            condition += "where IdArticolo = @idarticolo";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    // One parameter object serves both statements in the batch, because SQL Server
                    // binds a named parameter wherever it appears in the command text.
                    command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    // OpenConnection opens the context's underlying connection so that
                    // ExecuteReader can run on it. The connection is closed again when the context
                    // is disposed at the end of the using block.
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        // HasRows guards the single Read. With an unknown id, the article fields
                        // keep their defaults, but NextResult below still runs.
                        if (dr.HasRows)
                        {
                            dr.Read();
                            // Id, Codice, Descrizione, IdUnitaMisura and CodiceIva are cast
                            // without DBNull checks. A NULL in any of them throws
                            // InvalidCastException and aborts the whole load.
                            articolo.Id = (int)dr["Id"];
                            articolo.Codice = (string)dr["Codice"];
                            if (dr["IdProduttore"] != DBNull.Value)
                                articolo.IdProduttore = (short?)dr["IdProduttore"];
                            articolo.Descrizione = (string)dr["Descrizione"];
                            if (dr["DescrizioneAggiuntiva"] != DBNull.Value)
                                articolo.DescrizioneAggiuntiva = (string)dr["DescrizioneAggiuntiva"];
                            if (dr["DescrizioneRegistratoreCassa"] != DBNull.Value)
                                articolo.DescrizioneRegistratoreCassa = (string)dr["DescrizioneRegistratoreCassa"];
                            if (dr["IdGruppoMerce"] != DBNull.Value)
                                articolo.IdGruppoMerce = (int?)dr["IdGruppoMerce"];
                            articolo.IdUnitaMisura = (int)dr["IdUnitaMisura"];
                            articolo.CodiceIva = (string)dr["CodiceIva"];
                            if (dr["DataFineUtilizzo"] != DBNull.Value)
                                articolo.DataFineUtilizzo = (DateTime?)dr["DataFineUtilizzo"];
                            if (dr["IdSottocontoVendita"] != DBNull.Value)
                                articolo.IdSottocontoVendita = (int?)dr["IdSottocontoVendita"];
                            if (dr["IdSottocontoAcquisti"] != DBNull.Value)
                                articolo.IdSottocontoAcquisti = (int?)dr["IdSottocontoAcquisti"];
                            if (dr["PesoLordo"] != DBNull.Value)
                                articolo.PesoLordo = (decimal?)dr["PesoLordo"];
                            if (dr["PesoNetto"] != DBNull.Value)
                                articolo.PesoNetto = (decimal?)dr["PesoNetto"];
                            if (dr["Volume"] != DBNull.Value)
                                articolo.Volume = (decimal?)dr["Volume"];
                            // ComposizioneColli and CoefficienteColli are unboxed as byte, so they
                            // must be tinyint columns in the database.
                            if (dr["ComposizioneColli"] != DBNull.Value)
                                articolo.ComposizioneColli = (byte)dr["ComposizioneColli"];
                            if (dr["CoefficienteColli"] != DBNull.Value)
                                articolo.CoefficienteColli = (byte)dr["CoefficienteColli"];
                            if (dr["PezziPerConfezione"] != DBNull.Value)
                                articolo.PezziPerConfezione = (decimal?)dr["PezziPerConfezione"];
                            if (dr["CoefficienteVendita"] != DBNull.Value)
                                articolo.CoefficienteVendita = (decimal?)dr["CoefficienteVendita"];
                            if (dr["RicaricaMinima"] != DBNull.Value)
                                articolo.RicaricaMinima = (decimal?)dr["RicaricaMinima"];
                            if (dr["TipoCarico"] != DBNull.Value)
                                articolo.TipoCarico = (string)dr["TipoCarico"];
                            if (dr["CoefficienteCarico"] != DBNull.Value)
                                articolo.CoefficienteCarico = (decimal?)dr["CoefficienteCarico"];
                            if (dr["TipoScarico"] != DBNull.Value)
                                articolo.TipoScarico = (string)dr["TipoScarico"];
                            if (dr["CoefficienteScarico"] != DBNull.Value)
                                articolo.CoefficienteScarico = (decimal?)dr["CoefficienteScarico"];
                            // Some switch columns are unboxed as bool and others as bool?. Both
                            // work on a non-NULL bit value, because unboxing to a nullable accepts
                            // the plain boxed type.
                            if (dr["swPrezziIvati"] != DBNull.Value)
                                articolo.swPrezziIvati = (bool)dr["swPrezziIvati"];
                            if (dr["PrezzoVendita"] != DBNull.Value)
                                articolo.PrezzoVendita = (decimal?)dr["PrezzoVendita"];
                            if (dr["swPrezzoPezzi"] != DBNull.Value)
                                articolo.swPrezzoPezzi = (bool?)dr["swPrezzoPezzi"];
                            if (dr["IdCategoriaScontoVendita"] != DBNull.Value)
                                articolo.IdCategoriaScontoVendita = (int?)dr["IdCategoriaScontoVendita"];
                            if (dr["PrezzoAcquisto"] != DBNull.Value)
                                articolo.PrezzoAcquisto = (decimal?)dr["PrezzoAcquisto"];
                            if (dr["IdCategoriaScontoAcquisti"] != DBNull.Value)
                                articolo.IdCategoriaScontoAcquisti = (int?)dr["IdCategoriaScontoAcquisti"];
                            if (dr["IdCategoriaProvvigionale"] != DBNull.Value)
                                articolo.IdCategoriaProvvigionale = (int?)dr["IdCategoriaProvvigionale"];
                            if (dr["TipoArticolo"] != DBNull.Value)
                                articolo.TipoArticolo = (string)dr["TipoArticolo"];
                            if (dr["IdArticoloFatturaDifferita"] != DBNull.Value)
                                articolo.IdArticoloFatturaDifferita = (int?)dr["IdArticoloFatturaDifferita"];
                            if (dr["IdDepositoPreferenziale"] != DBNull.Value)
                                articolo.IdDepositoPreferenziale = (int?)dr["IdDepositoPreferenziale"];
                            if (dr["FitoNumeroRegistrazione"] != DBNull.Value)
                                articolo.FitoNumeroRegistrazione = (int?)dr["FitoNumeroRegistrazione"];
                            if (dr["AnniRinnovo"] != DBNull.Value)
                                articolo.AnniRinnovo = (int?)dr["AnniRinnovo"];
                            if (dr["GestioneScadenze"] != DBNull.Value)
                                articolo.GestioneScadenze = (string)dr["GestioneScadenze"];
                            if (dr["MesiScadenzaVendita"] != DBNull.Value)
                                articolo.MesiScadenzaVendita = (int?)dr["MesiScadenzaVendita"];
                            if (dr["GestioneMatricole"] != DBNull.Value)
                                articolo.GestioneMatricole = (string)dr["GestioneMatricole"];
                            if (dr["swLotti"] != DBNull.Value)
                                articolo.swLotti = (bool)dr["swLotti"];
                            if (dr["swLottoAutomatico"] != DBNull.Value)
                                articolo.swLottoAutomatico = (bool)dr["swLottoAutomatico"];
                            if (dr["swLottoDataCarico"] != DBNull.Value)
                                articolo.swLottoDataCarico = (bool)dr["swLottoDataCarico"];
                            if (dr["swLottiSoloDataCarico"] != DBNull.Value)
                                articolo.swLottiSoloDataCarico = (bool)dr["swLottiSoloDataCarico"];
                            if (dr["IdFornitoreAbituale"] != DBNull.Value)
                                articolo.IdFornitoreAbituale = (int?)dr["IdFornitoreAbituale"];
                            if (dr["AreaGeografica"] != DBNull.Value)
                                articolo.AreaGeografica = (string)dr["AreaGeografica"];
                            if (dr["AnnoProduzione"] != DBNull.Value)
                                articolo.AnnoProduzione = (int?)dr["AnnoProduzione"];
                            if (dr["Capacita"] != DBNull.Value)
                                articolo.Capacita = (decimal?)dr["Capacita"];
                            if (dr["htlTipoServizio"] != DBNull.Value)
                                articolo.htlTipoServizio = (string)dr["htlTipoServizio"];
                            if (dr["htlswVenditaPeso"] != DBNull.Value)
                                articolo.htlswVenditaPeso = (bool?)dr["htlswVenditaPeso"];
                            if (dr["swCodiceIvaServiziAlberghieri"] != DBNull.Value)
                                articolo.swCodiceIvaServiziAlberghieri = (bool?)dr["swCodiceIvaServiziAlberghieri"];
                            if (dr["CodiceCatalogo"] != DBNull.Value)
                                articolo.CodiceCatalogo = (string)dr["CodiceCatalogo"];
                            if (dr["swRichiestaDescrizioneAggiuntiva"] != DBNull.Value)
                                articolo.swRichiestaDescrizioneAggiuntiva = (bool?)dr["swRichiestaDescrizioneAggiuntiva"];
                            if (dr["UtfCapacita"] != DBNull.Value)
                                articolo.UtfCapacita = (decimal?)dr["UtfCapacita"];
                            if (dr["UtfGrado01"] != DBNull.Value)
                                articolo.UtfGrado01 = (decimal?)dr["UtfGrado01"];
                            if (dr["UtfGrado02"] != DBNull.Value)
                                articolo.UtfGrado02 = (decimal?)dr["UtfGrado02"];
                            if (dr["UtfArticolo"] != DBNull.Value)
                                articolo.UtfArticolo = (string)dr["UtfArticolo"];
                            if (dr["UtfFamiglia"] != DBNull.Value)
                                articolo.UtfFamiglia = (string)dr["UtfFamiglia"];
                            if (dr["UtfTipoContrassegno"] != DBNull.Value)
                                articolo.UtfTipoContrassegno = (string)dr["UtfTipoContrassegno"];
                            if (dr["UtfTaglioContrassegno"] != DBNull.Value)
                                articolo.UtfTaglioContrassegno = (string)dr["UtfTaglioContrassegno"];
                            if (dr["UtfswIGP"] != DBNull.Value)
                                articolo.UtfswIGP = (bool?)dr["UtfswIGP"];
                            if (dr["sianswSfuso"] != DBNull.Value)
                                articolo.sianswSfuso = (bool?)dr["sianswSfuso"];
                            if (dr["sianswBiologico"] != DBNull.Value)
                                articolo.sianswBiologico = (bool?)dr["sianswBiologico"];
                            if (dr["sianMacroArea"] != DBNull.Value)
                                articolo.sianMacroArea = (string)dr["sianMacroArea"];
                            if (dr["sianOrigineSpecifica"] != DBNull.Value)
                                articolo.sianOrigineSpecifica = (string)dr["sianOrigineSpecifica"];
                            if (dr["ConaiTipo"] != DBNull.Value)
                                articolo.ConaiTipo = (string)dr["ConaiTipo"];
                            if (dr["ConaiPeso"] != DBNull.Value)
                                articolo.ConaiPeso = (decimal?)dr["ConaiPeso"];
                            if (dr["IdArticoloSian"] != DBNull.Value)
                                articolo.IdArticoloSian = (int?)dr["IdArticoloSian"];
                            if (dr["NomeScientifico"] != DBNull.Value)
                                articolo.NomeScientifico = (string)dr["NomeScientifico"];
                            if (dr["swEscludiScontrino"] != DBNull.Value)
                                articolo.swEscludiScontrino = (bool?)dr["swEscludiScontrino"];
                            // Adds a synthetic entry for the article's main unit before the extra
                            // units, built from the article's own load and unload settings. Id 0
                            // marks it as not read from articoliunitamisure, and ListaUnitaMisure
                            // therefore always lists the main unit first when the article exists.
                            Articoliunitamisure aji = new Articoliunitamisure();
                            aji.Id = 0;
                            aji.IdArticolo = articolo.Id;
                            aji.IdUnitaMisure = articolo.IdUnitaMisura;
                            aji.TipoCarico = articolo.TipoCarico;
                            aji.CoefficienteCarico = articolo.CoefficienteCarico;
                            // The model property is spelled TipoSCarico, with a capital C, and the
                            // code sets it from TipoScarico under that name.
                            aji.TipoSCarico = articolo.TipoScarico;
                            aji.CoefficienteScarico = articolo.CoefficienteScarico;
                            articolo.ListaUnitaMisure.Add(aji);
                        }
                        // NextResult moves the reader to the second SELECT. It must come after the
                        // article row is read, because the results can only be visited forward and
                        // in batch order.
                        dr.NextResult();
                        // Each extra unit row becomes one entry after the synthetic main-unit
                        // entry. Id, IdArticolo and IdUnitaMisure are cast without DBNull checks.
                        while (dr.Read())
                        {
                            Articoliunitamisure aim = new Articoliunitamisure();
                            aim.Id = (int)dr["Id"];
                            aim.IdArticolo = (int)dr["IdArticolo"];
                            aim.IdUnitaMisure = (int)dr["IdUnitaMisure"];
                            if (dr["TipoCarico"] != DBNull.Value)
                                aim.TipoCarico = (string)dr["TipoCarico"];
                            if (dr["CoefficienteCarico"] != DBNull.Value)
                                aim.CoefficienteCarico = (decimal?)dr["CoefficienteCarico"];
                            if (dr["TipoScarico"] != DBNull.Value)
                                aim.TipoSCarico = (string)dr["TipoScarico"];
                            if (dr["CoefficienteScarico"] != DBNull.Value)
                                aim.CoefficienteScarico = (decimal?)dr["CoefficienteScarico"];
                            articolo.ListaUnitaMisure.Add(aim);
                        }
                    }
                }
            }

            // A second context resolves display codes after the reader and the first context are
            // disposed, so these LINQ queries do not run while the data reader is still open on
            // the first connection.
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                produttori produttore;
                // Each lookup runs only when the id is neither null nor 0. First throws when the
                // referenced producer, goods group or unit row does not exist.
                if (!articolo.IdProduttore.IsNullOrZero())
                {
                    // The cast to int? lets the smallint producer Id be compared with the nullable
                    // IdProduttore.
                    produttore = context.produttori.First(x => (int?)x.Id == articolo.IdProduttore);
                    articolo.Produttore = produttore.Codice;
                }
                gruppimerce gruppimerce;
                if (!articolo.IdGruppoMerce.IsNullOrZero())
                {
                    gruppimerce = context.gruppimerce.First(x => x.Id == articolo.IdGruppoMerce);
                    articolo.GruppoMerceologico = gruppimerce.Descrizione;
                }
                unitamisure um;
                if (!articolo.IdUnitaMisura.IsNullOrZero())
                {
                    um = context.unitamisure.First(x => x.Id == articolo.IdUnitaMisura);
                    articolo.UnitaMisura = um.Codice;
                }
                // Every entry, including the synthetic main-unit one, gets Codice and TipoMisura
                // from unitamisure, with one query per entry. For an unknown article the list is
                // empty and nothing is queried.
                foreach (Articoliunitamisure artum in articolo.ListaUnitaMisure)
                {
                    unitamisure unita = context.unitamisure.First(x => x.Id == artum.IdUnitaMisure);
                    artum.Codice = unita.Codice;
                    artum.TipoMisura = unita.TipoMisura;
                }
            }

            return articolo;
        }
        /// <summary>
        /// Loads every article, with no company filter and no parameters, reading only Id plus the
        /// columns used for filtering such as producer, group, discount categories, supplier and
        /// end-of-use date. No description or code is read.
        /// </summary>
        public static ObservableCollection<Articoli> GetArticoloFiltro()
        {
            ObservableCollection<Articoli> col = new ObservableCollection<Articoli>();
            string condition = string.Empty;
            condition += "select articoli.Id, articoli.IdProduttore, articoli.IdCategoriaScontoVendita, articoli.IdCategoriaScontoAcquisti, articoli.TipoArticolo, articoli.IdGruppoMerce, ";
            condition += "articoli.IdFornitoreAbituale, articoli.AreaGeografica, articoli.AnnoProduzione, articoli.htlTipoServizio, articoli.DataFineUtilizzo ";
            condition += "from articoli ";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            Articoli articolo = new Articoli();
                            articolo.Id = (int)dr["Id"];
                            if (dr["IdProduttore"] != DBNull.Value)
                                articolo.IdProduttore = (short?)dr["IdProduttore"];
                            if (dr["IdGruppoMerce"] != DBNull.Value)
                                articolo.IdGruppoMerce = (int?)dr["IdGruppoMerce"];
                            if (dr["DataFineUtilizzo"] != DBNull.Value)
                                articolo.DataFineUtilizzo = (DateTime?)dr["DataFineUtilizzo"];
                            if (dr["IdCategoriaScontoVendita"] != DBNull.Value)
                                articolo.IdCategoriaScontoVendita = (int?)dr["IdCategoriaScontoVendita"];
                            if (dr["IdCategoriaScontoAcquisti"] != DBNull.Value)
                                articolo.IdCategoriaScontoAcquisti = (int?)dr["IdCategoriaScontoAcquisti"];
                            if (dr["TipoArticolo"] != DBNull.Value)
                                articolo.TipoArticolo = (string)dr["TipoArticolo"];
                            if (dr["IdFornitoreAbituale"] != DBNull.Value)
                                articolo.IdFornitoreAbituale = (int?)dr["IdFornitoreAbituale"];
                            if (dr["AreaGeografica"] != DBNull.Value)
                                articolo.AreaGeografica = (string)dr["AreaGeografica"];
                            if (dr["AnnoProduzione"] != DBNull.Value)
                                articolo.AnnoProduzione = (int?)dr["AnnoProduzione"];
                            if (dr["htlTipoServizio"] != DBNull.Value)
                                articolo.htlTipoServizio = (string)dr["htlTipoServizio"];
                            col.Add(articolo);
                        }
                    }
                }
            }
            return col;
        }
        /// <summary>
        /// Returns the TipoArticolo of one article, or an empty string when the article does not
        /// exist or its TipoArticolo is NULL.
        /// </summary>
        public static string GetTipoArticolo(int idarticolo)
        {
            string tipo = string.Empty;
            string condition = "select top 1 TipoArticolo from articoli where articoli.Id = @idarticolo";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        if (dr.HasRows)
                        {
                            dr.Read();
                            if (dr["TipoArticolo"] != DBNull.Value)
                                tipo = (string)dr["TipoArticolo"];
                        }
                    }
                }
            }
            return tipo;
        }
        /// <summary>
        /// At most one row matches the id. If none does, the returned Articoli keeps bridator defaults,
        /// with IdUnitaMisura 0.
        /// </summary>
        public static Articoli GetArticoloGiacenze(int idarticolo)
        {
            Articoli articolo = new Articoli();
            // Reads only the five columns needed for stock views. The caller receives an Articoli
            // whose other properties keep their defaults, including Id.
            string condition = "select RicaricaMinima, PrezzoVendita, TipoArticolo, Capacita, IdUnitaMisura ";
            condition += "from articoli ";
            condition += "where articoli.Id = @idarticolo; ";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            // IdUnitaMisura is cast without a DBNull check, so a NULL unit throws.
                            articolo.IdUnitaMisura = (int)dr["IdUnitaMisura"];
                            if (dr["RicaricaMinima"] != DBNull.Value)
                                articolo.RicaricaMinima = (decimal?)dr["RicaricaMinima"];
                            if (dr["PrezzoVendita"] != DBNull.Value)
                                articolo.PrezzoVendita = (decimal?)dr["PrezzoVendita"];
                            if (dr["TipoArticolo"] != DBNull.Value)
                                articolo.TipoArticolo = (string)dr["TipoArticolo"];
                            if (dr["Capacita"] != DBNull.Value)
                                articolo.Capacita = (decimal?)dr["Capacita"];
                        }
                    }
                }
            }
            return articolo;
        }
        /// <summary>
        /// Builds a search label in the form producer code, a pipe, then description. For example,
        /// producer code ABC and description Vite give ABC|Vite. Without a producer, only the
        /// description is returned.
        /// </summary>
        public static string DescrizioneArticoloRicerca(int idarticolo)
        {
            string descrizioneArticolo = string.Empty;
            string condition = string.Format("select produttori.Codice as codiceproduttore, articoli.Descrizione ");
            condition += "from articoli ";
            // The left outer join keeps articles that have no producer, with codiceproduttore
            // returned as NULL.
            condition += "left outer join produttori on produttori.Id = articoli.IdProduttore ";
            condition += "where articoli.Id = @idarticolo; ";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    command.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        // The result of Read is not checked. When no article has the id, reading a
                        // column on the empty reader throws InvalidOperationException.
                        dr.Read();
                        if (dr["codiceproduttore"] != DBNull.Value)
                            descrizioneArticolo = (string)dr["codiceproduttore"] + "|";
                        descrizioneArticolo += (string)dr["Descrizione"];
                    }
                }
            }
            return descrizioneArticolo;
        }
        /// <summary>
        /// Returns the Id of a unit flagged swDefault = 1, or 0 when none is flagged. Without ORDER
        /// BY, the database decides which unit is returned when several are flagged.
        /// </summary>
        public static int Umdefault()
        {
            int umdefault = 0;
            string condition = "select top 1 Id from unitamisure where swDefault = 1 ";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        if (dr.HasRows)
                        {
                            dr.Read();
                            umdefault = (int)dr["Id"];
                        }
                    }
                }
            }
            return umdefault;
        }
        /// <summary>
        /// Finds the article with the given id, then lists every article of the current company
        /// that has the same Codice, each with its producer's code. This groups same-code articles
        /// from different producers.
        /// </summary>
        public static ObservableCollection<Articoli> CercaProduttore(int? id)
        {
            ObservableCollection<Articoli> collection = new ObservableCollection<Articoli>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                articoli art = DNROC.articoli.FirstOrDefault(x => x.Id == id);
                var ListaArticoli = from Tarticoli in DNROC.articoli
                                    from produttore in DNROC.produttori.Where(x => (int)x.Id == Tarticoli.IdProduttore).DefaultIfEmpty()
                                    where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && Tarticoli.Codice == art.Codice
                                    select new
                                    {
                                        Tarticoli.Id,
                                        Tarticoli.Codice,
                                        Tarticoli.IdProduttore,
                                        Produttore = Tarticoli.produttori,
                                        Tarticoli.Descrizione,
                                        Tarticoli.IdGruppoMerce,
                                        Tarticoli.IdFornitoreAbituale,
                                        Tarticoli.IdCategoriaScontoVendita,
                                        Tarticoli.IdCategoriaScontoAcquisti
                                    };
                foreach (var row in ListaArticoli.ToList())
                {
                    var artico = new Articoli();
                    // The generic types of CopiaProprieta are inferred from the anonymous row and
                    // Articoli. The producer code is set by hand afterwards, because the anonymous
                    // Produttore holds an entity, not a code.
                    GestioneDB.CopiaProprieta(row, artico);
                    if (row.Produttore != null)
                        artico.Produttore = row.Produttore.Codice;
                    collection.Add(artico);
                }
            }
            return collection;
        }
        /// <summary>
        /// Returns every payment type copied into Tipipagamenti, in database order and not filtered
        /// by company.
        /// </summary>
        public static ObservableCollection<Tipipagamenti> GetCondizioniPagamento()
        {
            var collection = new ObservableCollection<Tipipagamenti>();
            collection.Clear();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var row in DNROC.tipipagamenti)
                {
                    Tipipagamenti pagamento = new Tipipagamenti();
                    GestioneDB.CopiaProprieta<tipipagamenti, Tipipagamenti>(row, pagamento);
                    collection.Add(pagamento);
                }
            }
            return collection;
        }
        /// <summary>
        /// Returns every sales and purchase line copied into Lineavenditeacquisti, in database
        /// order.
        /// </summary>
        public static ObservableCollection<Lineavenditeacquisti> GetLinee()
        {
            var collection = new ObservableCollection<Lineavenditeacquisti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (var row in DNROC.lineavenditeacquisti)
                {
                    Lineavenditeacquisti linea = new Lineavenditeacquisti();
                    GestioneDB.CopiaProprieta<lineavenditeacquisti, Lineavenditeacquisti>(row, linea);
                    collection.Add(linea);
                }
            }
            return collection;
        }
        /// <summary>
        /// Loads all goods groups with raw SQL, without a company filter, and sorts them by
        /// Descrizione. IdParent is copied as-is, so any hierarchy is returned as a flat list.
        /// </summary>
        public static ObservableCollection<GruppiMerceologici> GetGruppiMerceologici()
        {
            var collection = new ObservableCollection<GruppiMerceologici>();
            string condizione = string.Format("select Id, Descrizione, IdParent, SottocontoVendite, SottocontoAcquisti, Sigla, swFood, Colore, Immagine, OrdineVenditaBanco, sianCategoria ");
            condizione += "from gruppimerce ";
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (DbCommand command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condizione;
                    context.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            GruppiMerceologici gruppmerce = new GruppiMerceologici();
                            gruppmerce.Id = (int)dr["Id"];
                            // Id and Descrizione are cast without DBNull checks. A group with a
                            // NULL description throws.
                            gruppmerce.Descrizione = (string)dr["Descrizione"];
                            if (dr["IdParent"] != DBNull.Value)
                                gruppmerce.IdParent = (int?)dr["IdParent"];
                            if (dr["SottocontoVendite"] != DBNull.Value)
                                gruppmerce.SottocontoVendite = (int?)dr["SottocontoVendite"];
                            if (dr["SottocontoAcquisti"] != DBNull.Value)
                                gruppmerce.SottocontoAcquisti = (int?)dr["SottocontoAcquisti"];
                            if (dr["Sigla"] != DBNull.Value)
                                gruppmerce.Sigla = (string)dr["Sigla"];
                            if (dr["swFood"] != DBNull.Value)
                                gruppmerce.swFood = (bool?)dr["swFood"];
                            if (dr["Colore"] != DBNull.Value)
                                gruppmerce.Colore = (string)dr["Colore"];
                            if (dr["Immagine"] != DBNull.Value)
                                gruppmerce.Immagine = (string)dr["Immagine"];
                            if (dr["OrdineVenditaBanco"] != DBNull.Value)
                                gruppmerce.OrdineVenditaBanco = (int?)dr["OrdineVenditaBanco"];
                            if (dr["sianCategoria"] != DBNull.Value)
                                gruppmerce.sianCategoria = (string)dr["sianCategoria"];
                            collection.Add(gruppmerce);
                        }
                        dr.Close();
                    }
                }
            }
            var query = new ObservableCollection<GruppiMerceologici>(collection.OrderBy(o => o.Descrizione));
            return query;
        }
        /// <summary>
        /// Returns the search list of the current company's articles, with producer, group and unit
        /// codes resolved in one query. Articles whose htlTipoServizio is 'A' are excluded.
        /// </summary>
        public static ObservableCollection<ArticoliRicerca> GetArticoli()
        {
            ObservableCollection<ArticoliRicerca> articoli = new ObservableCollection<ArticoliRicerca>();
            using (LibreriaDBContext DNA = new LibreriaDBContext())
            {
                string condizione = string.Format("SELECT articoli.Id as idarticolo, articoli.Codice, IdProduttore, articoli.Descrizione, IdGruppoMerce, IdUnitaMisura, CodiceIva, DataFineUtilizzo, TipoCarico, CoefficienteCarico, ");
                condizione += "TipoScarico, CoefficienteScarico, IdCategoriaScontoVendita, IdCategoriaScontoAcquisti, TipoArticolo, GestioneScadenze, GestioneMatricole, swLotti, IdFornitoreAbituale, AreaGeografica, AnnoProduzione, htlTipoServizio, swMaterialeInvenduto, ";
                condizione += "produttori.Codice as codiceproduttore, gruppimerce.Descrizione as descrizionegruppomerce, unitamisure.Codice as codiceum ";
                condizione += "from articoli ";
                condizione += "LEFT OUTER JOIN produttori on produttori.id = articoli.IdProduttore ";
                condizione += "LEFT OUTER JOIN gruppimerce on gruppimerce.id = articoli.IdGruppoMerce ";
                // The inner join drops any article whose IdUnitaMisura matches no unit, while the
                // producer and group joins keep articles without those.
                condizione += "inner join unitamisure on unitamisure.id = articoli.IdUnitaMisura ";
                condizione += "where articoli.IdAziende = @idazienda and ";
                // The is-null branch is needed because in SQL NULL <> 'A' is unknown, not true.
                // Without it, every article with no htlTipoServizio would be excluded.
                condizione += "(articoli.htlTipoServizio is null or articoli.htlTipoServizio <> 'A');";
                using (DbCommand command = DNA.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condizione;
                    command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    DNA.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            // An article without a description is not added. Instead, a modal
                            // error box names its code, once per such article, while the reader is
                            // still open.
                            if (dr["Descrizione"] == DBNull.Value)
                            {
                                MessageBox.Show("Articolo senza descrizione " + (string)dr["Codice"] + " Correggere l'errore", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            }
                            else
                            {
                                ArticoliRicerca articolo = new ArticoliRicerca();
                                articolo.Id = (int)dr["idarticolo"];
                                articolo.Codice = (string)dr["Codice"];
                                // CodiceOrigine keeps the article's own code, because the overload
                                // GetArticoli(int?, collection) may later replace Codice with a
                                // client-specific code.
                                articolo.CodiceOrigine = (string)dr["Codice"];
                                articolo.Descrizione = (string)dr["Descrizione"];
                                articolo.IdUnitaMisura = (int)dr["IdUnitaMisura"];
                                articolo.UnitaMisura = (string)dr["codiceum"];
                                // CodiceIva and TipoArticolo are cast without DBNull checks, so a
                                // NULL in either throws for that row.
                                articolo.CodiceIva = (string)dr["CodiceIva"];
                                articolo.TipoArticolo = (string)dr["TipoArticolo"];
                                if (dr["IdProduttore"] != DBNull.Value)
                                    articolo.IdProduttore = (short?)dr["IdProduttore"];
                                if (dr["codiceproduttore"] != DBNull.Value)
                                    articolo.Produttore = (string)dr["codiceproduttore"];
                                if (dr["IdGruppoMerce"] != DBNull.Value)
                                    articolo.IdGruppoMerce = (int?)dr["IdGruppoMerce"];
                                if (dr["descrizionegruppomerce"] != DBNull.Value)
                                    articolo.GruppoMerceologico = (string)dr["descrizionegruppomerce"];
                                if (dr["DataFineUtilizzo"] != DBNull.Value)
                                    articolo.DataFineUtilizzo = (DateTime?)dr["DataFineUtilizzo"];
                                if (dr["IdCategoriaScontoVendita"] != DBNull.Value)
                                    articolo.IdCategoriaScontoVendita = (int?)dr["IdCategoriaScontoVendita"];
                                if (dr["IdCategoriaScontoAcquisti"] != DBNull.Value)
                                    articolo.IdCategoriaScontoAcquisti = (int?)dr["IdCategoriaScontoAcquisti"];
                                if (dr["GestioneScadenze"] != DBNull.Value)
                                    articolo.GestioneScadenze = (string)dr["GestioneScadenze"];
                                if (dr["GestioneMatricole"] != DBNull.Value)
                                    articolo.GestioneMatricole = (string)dr["GestioneMatricole"];
                                if (dr["swLotti"] != DBNull.Value)
                                    articolo.swLotti = (bool)dr["swLotti"];
                                if (dr["IdFornitoreAbituale"] != DBNull.Value)
                                    articolo.IdFornitoreAbituale = (int?)dr["IdFornitoreAbituale"];
                                if (dr["AreaGeografica"] != DBNull.Value)
                                    articolo.AreaGeografica = (string)dr["AreaGeografica"];
                                if (dr["AnnoProduzione"] != DBNull.Value)
                                    articolo.AnnoProduzione = (int?)dr["AnnoProduzione"];
                                if (dr["htlTipoServizio"] != DBNull.Value)
                                    articolo.htlTipoServizio = (string)dr["htlTipoServizio"];
                                if (dr["swMaterialeInvenduto"] != DBNull.Value)
                                    articolo.swMaterialeInvenduto = (bool?)dr["swMaterialeInvenduto"];
                                // Rows start black and turn red when DataFineUtilizzo is set,
                                // according to IsNullOrZero, so articles with an end-of-use date
                                // stand out in the list.
                                articolo.ColoreFineUtilizzoBack = Brushes.Black;
                                if (!articolo.DataFineUtilizzo.IsNullOrZero())
                                    articolo.ColoreFineUtilizzoBack = Brushes.Red;
                                articoli.Add(articolo);
                            }
                        }
                    }
                }
            }
            return articoli;
        }
        /// <summary>
        /// Returns the given search list sorted by Descrizione. When idclifor is given, each
        /// article that has a code for that client or supplier in articoliclifor shows that code in
        /// Codice, with CodiceOrigine unchanged.
        /// </summary>
        public static ObservableCollection<ArticoliRicerca> GetArticoli(int? idclifor, ObservableCollection<ArticoliRicerca> articoliricerca)
        {
            // The incoming list is copied into a new collection, so the caller's collection keeps
            // its membership and order.
            var query = new ObservableCollection<ArticoliRicerca>(articoliricerca);

            if (idclifor != null)
            {
                using (LibreriaDBContext DNROC = new LibreriaDBContext())
                {
                    string condition = string.Format("select articoliclifor.IdArticolo, articoliclifor.CodiceArticolo from articoliclifor ");
                    condition += "inner join articoli on articoli.Id = articoliclifor.IdArticolo ";
                    // Only codes of the given client or supplier that are not NULL are read,
                    // limited to articles of the current company.
                    condition += "where articoli.IdAziende = @idazienda and articoliclifor.IdCliente = @idclifor and articoliclifor.CodiceArticolo is not null ";
                    using (DbCommand command = DNROC.Database.GetDbConnection().CreateCommand())
                    {
                        command.CommandText = condition;
                        command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, DbType.Int32));
                        command.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                        DNROC.Database.OpenConnection();
                        using (DbDataReader dr = command.ExecuteReader())
                        {
                            while (dr.Read())
                            {
                                int idarticolo = (int)dr["IdArticolo"];
                                string codice = (string)dr["CodiceArticolo"];
                                // Each code row does a linear search of the list. Rows for
                                // articles missing from the list are ignored, and if one article
                                // has several codes, the last row read wins.
                                var articolo = query.Where(dati => dati.Id == idarticolo).FirstOrDefault();
                                if (articolo != null)
                                    articolo.Codice = codice;
                            }
                        }
                    }
                }
            }

            // With a null idclifor, no query runs and the result is only the sorted copy.
            var ordine = new ObservableCollection<ArticoliRicerca>(query.OrderBy(X => X.Descrizione));
            return ordine;
        }
        /// <summary>
        /// Loads every barcode row, not filtered by company. Several barcodes can point to one
        /// article, optionally tied to a specific article unit through IdArticoliUnitaMisure.
        /// </summary>
        public static ObservableCollection<ListaBarCode> GetBarCode()
        {
            ObservableCollection<ListaBarCode> lista = new ObservableCollection<ListaBarCode>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                string condition = string.Format("select Id, IdArticolo, TipoBarCode, BarCode, IdArticoliUnitaMisure from articolibarcode");
                using (DbCommand command = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    DNROC.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ListaBarCode barcode = new ListaBarCode();
                            barcode.Idarticolo = (int)dr["IdArticolo"];
                            // TipoBarCode and BarCode are cast without DBNull checks.
                            barcode.TipoBarCode = (string)dr["TipoBarCode"];
                            barcode.BarCode = (string)dr["BarCode"];
                            if (dr["IdArticoliUnitaMisure"] != DBNull.Value)
                                barcode.IdArticoliUnitaMisure = (int?)dr["IdArticoliUnitaMisure"];
                            lista.Add(barcode);
                        }
                    }
                }
            }
            return lista;
        }
        /// <summary>
        /// Returns the first barcode row whose BarCode equals the given string exactly as the
        /// database compares it, or null when there is none.
        /// </summary>
        public static ListaBarCode GetBarCode(string codicebarcode)
        {
            ListaBarCode lista = null;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Without ORDER BY, if the same barcode is stored more than once, which row top 1
                // returns is up to the database.
                string condition = string.Format("select top 1 Id, IdArticolo, TipoBarCode, BarCode, IdArticoliUnitaMisure from articolibarcode ");
                condition += "where BarCode = @codice ";
                using (DbCommand command = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = condition;
                    command.Parameters.Add(Varie.ImpostaParametro("@codice", codicebarcode, DbType.String));
                    DNROC.Database.OpenConnection();
                    using (DbDataReader dr = command.ExecuteReader())
                    {
                        if (dr.HasRows)
                        {
                            dr.Read();
                            lista = new ListaBarCode();
                            lista.Idarticolo = (int)dr["IdArticolo"];
                            lista.TipoBarCode = (string)dr["TipoBarCode"];
                            lista.BarCode = (string)dr["BarCode"];
                            if (dr["IdArticoliUnitaMisure"] != DBNull.Value)
                                lista.IdArticoliUnitaMisure = (int?)dr["IdArticoliUnitaMisure"];
                        }
                    }
                }
            }
            return lista;
        }
        /// <summary>
        /// Returns the main unit id of an article, or 0 when the article does not exist. ToInt
        /// turns the nullable IdUnitaMisura into an int.
        /// </summary>
        public static int GetArticoloUM(int idarticolo)
        {
            int idum = 0;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The query is materialized with ToList and the loop stops after the first row,
                // because the id matches at most one article.
                var query = (from Tarticoli in context.articoli
                             where Tarticoli.Id == idarticolo
                             select new { Tarticoli.IdUnitaMisura }).ToList();
                foreach (var row in query)
                {
                    idum = row.IdUnitaMisura.ToInt();
                    break;
                }
            }
            return idum;
        }
        /// <summary>
        /// Returns the Codice of the unit with the given id, or an empty string when no unit has
        /// that id.
        /// </summary>
        public static string GetCodiceUM(int idum)
        {
            string um = string.Empty;
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                var query = (from tum in context.unitamisure
                             where tum.Id == idum
                             select new { um = tum.Codice }).ToList();
                foreach (var row in query)
                {
                    um = row.um;
                    break;
                }
            }
            return um;
        }
        /// <summary>
        /// The list starts with an empty CategoriaSconto so that "no category" can be selected. Bridator
        /// null Descrizione sorts before every other entry under the default string ordering, so it
        /// stays first after OrderBy.
        /// </summary>
        public static ObservableCollection<CategoriaSconto> GetCategoriaSconto()
        {
            ObservableCollection<CategoriaSconto> col = new ObservableCollection<CategoriaSconto>();
            CategoriaSconto cat = new CategoriaSconto();
            col.Clear();
            col.Add(cat);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Categories are read from categoriasconto in database order and added after the
                // empty entry, before the final sort.
                foreach (categoriasconto row in DNROC.categoriasconto)
                {
                    cat = new CategoriaSconto();
                    cat.Id = (int)row.Id;
                    cat.Codice = row.Codice;
                    // Id is cast to int and Descrizione is copied as it stands, so a category with
                    // a NULL description sorts together with the empty entry at the top.
                    cat.Descrizione = (string)row.Descrizione;
                    col.Add(cat);
                }
            }
            var query = new ObservableCollection<CategoriaSconto>(col.OrderBy(o => o.Descrizione));
            return query;
        }
        /// <summary>
        /// The list starts with an empty Zone for "no zone". It remains first after sorting because
        /// bridator Descrizione is null.
        /// </summary>
        public static ObservableCollection<Zone> GetZone()
        {
            var collection = new ObservableCollection<Zone>();
            Zone oCollection = new Zone();
            collection.Add(oCollection);
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var ListaZone = from Tcp in DNROC.zone
                                select Tcp;
                foreach (var row in ListaZone)
                {
                    oCollection = new Zone();
                    // Each zone entity is copied into a new Zone model. The sort by Descrizione
                    // follows the loop.
                    GestioneDB.CopiaProprieta<zone, Zone>(row, oCollection);
                    collection.Add(oCollection);
                }
            }
            var query = new ObservableCollection<Zone>(collection.OrderBy(o => o.Descrizione));
            return query;
        }
        /// <summary>
        /// Collects the current company's print data, which must exist because First throws
        /// otherwise. With a non-zero idattivita, the site is the one linked to that activity, and
        /// the activity must exist. Otherwise it is the company's first site. When no site is
        /// found, IdAnagraficaSede keeps bridator default.
        /// </summary>
        public static AziendaStampa GetAzienda(int? idattivita)
        {
            AziendaStampa azienda = new AziendaStampa();

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                aziende aziendamodel = DNROC.aziende.First(x => (int?)x.Id == InfoGlobali.IdAziendaCorrente);
                if (!aziendamodel.CapitalprineVane.IsNullOrZero())
                {
                    // The capital amount is turned into text with ToString, so its format follows
                    // the value's type and the current culture.
                    azienda.CapitalprineVane = aziendamodel.CapitalprineVane.ToString();
                    // A share capital of 10000 marked as paid in prints as "10000 INT.VERS". A
                    // null CapitalprineVaneVersato counts as not paid in.
                    if (aziendamodel.CapitalprineVaneVersato.GetValueOrDefault())
                        azienda.CapitalprineVane += " INT.VERS";
                }

                // This instance is always replaced by one of the two FirstOrDefault calls below,
                // which may set it to null.
                aziendesedi sedemodel = new aziendesedi();
                if (!idattivita.IsNullOrZero())
                {
                    aziendeattivita attivita = DNROC.aziendeattivita.First(x => x.Id == idattivita);
                    // The site must belong to the current company as well as match the activity's
                    // IdSede. If the activity has no site, or its site belongs to another company,
                    // no site is found.
                    sedemodel = DNROC.aziendesedi.FirstOrDefault(x => (int?)x.IdAziende == InfoGlobali.IdAziendaCorrente && x.Id == attivita.IdSede);
                }
                else
                    sedemodel = DNROC.aziendesedi.FirstOrDefault(x => (int?)x.IdAziende == InfoGlobali.IdAziendaCorrente);
                if (sedemodel != null)
                    azienda.IdAnagraficaSede = sedemodel.IdAnagrafica;
                // IdAnagrafica must be set before the IBAN lookup below, which reads it.
                azienda.IdAnagrafica = aziendamodel.IdAnagrafica;
            }

            // Effetti.LeggiIbanAzienda runs after the context is disposed and is keyed only by the
            // company's IdAnagrafica, not by the chosen site.
            azienda.Iban = Effetti.LeggiIbanAzienda(azienda.IdAnagrafica);

            return azienda;
        }
    }
}
