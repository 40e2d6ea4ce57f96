/*
 * Expands a warehouse movement row for an article that has a bill of materials into one movement
 * row per component, and also reads those component lists for valuation and for a WPF tree view.
 * GestioneDistinta reads the article's component rows through GetDistinta and LeggiDistinta. It
 * flattens them with EsplosioneDistintaBase, which walks nested lists recursively and merges
 * repeated articles into single valued entries. It then applies stored substitutions and writes
 * each component row through MovimentiMagazzino. Every read depends on the static iddistinta,
 * which each caller sets just before LeggiDistinta, and the explosion accumulates into the static
 * ListaDbDettaglio, which is replaced at the start of each explosion.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using Libreria;

using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using TreeViewItem = System.Windows.Controls.TreeViewItem;

// ReSharper disable once CheckNamespace
namespace LibreriaMagazzino;

public static partial class DistintaBase
{
    #region Gestione

    /// <summary>
    /// Article whose component rows LeggiDistinta reads. GetDistinta(int), aggiornaDbdettaglio,
    /// CaricaTreeView and treenodi each set it right before reading, and recursion overwrites it at
    /// every level.
    /// </summary>
    private static int iddistinta;
    /// <summary>
    /// Set when a child row turns out to have components of its own. It is static, so the recursive
    /// call in aggiornaDbdettaglio resets and changes the same flag that its caller tests
    /// afterwards.
    /// </summary>
    private static bool swDistintaBasetrovato;

    #endregion

    #region properties

    private static ObservableCollection<Model.DistintaBase> listaDistintaBase = new ObservableCollection<Model.DistintaBase>();
    /// <summary>
    /// Flattened explosion result: one entry per component article, with summed quantity and unit
    /// value. EsplosioneDistintaBase replaces it and returns this same instance, so the caller
    /// holds the list that memorizzaDbEsplosione filled.
    /// </summary>
    private static ObservableCollection<Model.DistintaBasedettaglio> ListaDbDettaglio = new ObservableCollection<Model.DistintaBasedettaglio>();

    #endregion

    #region metodi
    #region GestioneDistinta

    /// <summary>
    /// TipoDistintaBase picks the mode. "S" explodes the article, applies stored substitutions and
    /// writes one row per component into document DocumentoDistintaBase. "C" writes only a copy of
    /// the article row itself, and any other value writes nothing. DocumentoDistintaBase must have
    /// a value whenever the article has components, because .Value is read before the mode is
    /// checked.
    /// </summary>
    public static void GestioneDistinta(Movimentimagazzino movimento, Movimentimagazzinoarticoli movimentoarticoloart, Documentimagazzino documentomagazzino, int? DocumentoDistintaBase, string TipoDistintaBase, bool swtotali, bool swCoefficiente, bool swMisura,Dgmagazzino dgm)
    {
        // Load/unload coefficient given to the copied row and to every component row under the
        // "919" licence check.
        var quantcs = 1;
        var listadistinte = new ObservableCollection<Model.DistintaBase>();
        // Reads the article's own component rows. GetDistinta also leaves iddistinta set to this
        // article.
        listadistinte = GetDistinta(movimentoarticoloart.IdArticolo.Value);
        if (listadistinte == null || listadistinte.Count() == 0)
        {
            return;
        }
        var listadistintedettaglio = new ObservableCollection<DistintaBasedettaglio>();
        // Leaves are valued with "U" (last cost) in the row's deposit, using the goods delivery
        // date as the document date.
        listadistintedettaglio = EsplosioneDistintaBase(listadistinte, movimentoarticoloart.IdDeposito, movimento.DataDocumento.Year,movimento.Sezionale, movimento.DataConsegnaMerce, "U",dgm);

        if (listadistintedettaglio == null || listadistintedettaglio.Count() == 0) return;
        // Multiplier for every component: for example, 5 units of the article and 2 of a component
        // per unit give a QuantitaImputata of 10 further down.
        decimal? quantita = movimentoarticoloart.Quantita;
        if (InfoGlobali.LicenzaUso == "919") quantita = movimentoarticoloart.QuantitaImputata;
        var idprovenienza = movimentoarticoloart.Id;
        var movimentoarticolodb = new Movimentimagazzinoarticoli();
        // Works on a copy so the original row keeps its Id. The copy is relinked to the target
        // document and records the original row in IdProvenienza.
        GestioneDB.CopiaProprieta(movimentoarticoloart, movimentoarticolodb);
        movimentoarticolodb.ListaDistintaBase = new ObservableCollection<Movimentimagazzinodistinta>();
        if (InfoGlobali.LicenzaUso == "919") movimentoarticolodb.CoefficienteCaricoScarico = quantcs;
        movimentoarticolodb.Id = 0;
        movimentoarticolodb.IdDocumentoMagazzino = DocumentoDistintaBase.Value;
        movimentoarticolodb.IdProvenienza = idprovenienza;
        var iddeposito = movimentoarticoloart.IdDeposito;
        int? iddepositosemilavorati = null;
        // When the movement has an excise register (utifRegistro) and a deposit is flagged for
        // semi-finished goods, component rows go to that deposit instead of the row's own.
        var depositisemilavorati = ArchiviProvider.GetDepositi().FirstOrDefault(x => x.swDepositoSemilavorati == true);
        if (!string.IsNullOrEmpty(movimento.utifRegistro) && depositisemilavorati != null)
        {
            iddepositosemilavorati = depositisemilavorati.Id;
            iddeposito = iddepositosemilavorati;
        }
        
        switch (TipoDistintaBase)
        {
            case "S":
                // Substitutions are reloaded from the stored row. A substitution with an article
                // replaces the matching exploded component and, when given, bridator quantity. One
                // without an article adds bridator substitute as a new component.
                movimentoarticoloart.ListaDistintaBase = LibreriaMagazzino.MovimentiMagazzino.LeggiDistintaArticolo(movimentoarticoloart.Id);
                foreach (var distinta in movimentoarticoloart.ListaDistintaBase)
                {
                    var distintadb = new DistintaBasedettaglio();
                    if (!FunzioniNumeriche.IsNullOrZero(distinta.IdArticolo))
                    {
                        // The explosion merges rows by article, so at most one entry can match.
                        distintadb = listadistintedettaglio.FirstOrDefault(x =>x.IdArticolo== distinta.IdArticolo);
                        if (distintadb != null)
                        {
                            distintadb.IdArticolo = distinta.IdArticoloSostitutivo;
                            if (!FunzioniNumeriche.IsNullOrZero(distinta.Quantita))
                            {
                                distintadb.Quantita = distinta.Quantita.Value;
                            }
                        }
                    }
                    else
                    {
                        distintadb = new DistintaBasedettaglio();
                        distintadb.IdArticolo = distinta.IdArticoloSostitutivo;
                        distintadb.Quantita = distinta.Quantita.Value;
                        listadistintedettaglio.Add(distintadb);
                    }
                    // Values the substitute from stock in the row's own deposit up to 31 December
                    // of the document year. The fallback order is last cost, then initial average,
                    // then the article's purchase price, and the value stays 0 if all of these are
                    // zero.
                    var vGiacenza = Giacenze.CalcoloGiacenze(distinta.IdArticoloSostitutivo, movimentoarticoloart.IdDeposito.Value,
                        movimento.DataDocumento.Year, (short)movimento.Sezionale, new DateTime(movimento.DataDocumento.Year,
                                                                   12, 31), movimento.DataDocumento,dgm);
                    decimal ValoreUnitario = 0;
                    ValoreUnitario = vGiacenza.CostoUltimo;
                    if (ValoreUnitario == 0)
                    {
                        if (vGiacenza.CostoUltimo != 0) ValoreUnitario = vGiacenza.CostoUltimo ;
                        if (ValoreUnitario == 0 && vGiacenza.InizialeMedia != 0) ValoreUnitario = vGiacenza.InizialeMedia ;
                        if (ValoreUnitario == 0)
                        {
                            var pArticolo = ArchiviProvider.GetArticolo(distinta.IdArticoloSostitutivo);
                            if (pArticolo.PrezzoAcquisto != null && pArticolo.PrezzoAcquisto != 0) ValoreUnitario = (decimal)pArticolo.PrezzoAcquisto;

                        }
                    }
                    distintadb.ValoreUnitario = ValoreUnitario;
                }
                break;
            // Writes only the copied article row, in the semi-finished deposit when that applies,
            // and skips both the component loop and the document totals.
            case "C":
                if ((!string.IsNullOrEmpty(movimento.utifRegistro)) && (!FunzioniNumeriche.IsNullOrZero(iddepositosemilavorati))) movimentoarticolodb.IdDeposito = iddepositosemilavorati;
                MovimentiMagazzino.AggiornaRigo(movimentoarticolodb, movimento.DataDocumento.Year, (int)movimento.Sezionale, idprovenienza, true);
                return;
            // Unknown mode: nothing is written.
            default: return;
        }

        // One write per exploded or substituted component. The same movimentoarticolodb object is
        // reused, so a field not set in this loop or by the called methods keeps the previous
        // component's value. Id is cleared before each write.
        foreach (var distintadb in listadistintedettaglio)
        {
            var pArticolo = new Articoli();
            pArticolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(distintadb.IdArticolo);
            // A component whose article can no longer be read is skipped without any message.
            if (pArticolo == null) continue;
            movimentoarticolodb.Id = 0;
            movimentoarticolodb.IdArticolo = distintadb.IdArticolo;
            movimentoarticolodb.IdDeposito = iddeposito;
            // An article's preferred deposit overrides both the row's deposit and the
            // semi-finished one.
            if (!FunzioniNumeriche.IsNullOrZero(pArticolo.IdDepositoPreferenziale))
                movimentoarticolodb.IdDeposito = pArticolo.IdDepositoPreferenziale;
            // First throws if the target document type is not in the list.
            var documentomagazzinodb = ArchiviProvider.GetDocumentiMagazzino().First(x => x.Id == movimentoarticolodb.IdDocumentoMagazzino);
            MovimentiMagazzino.LeggiArticolo(movimento, movimentoarticolodb, pArticolo, documentomagazzinodb, swCoefficiente, swMisura,
                                             null);
            // A unit of measure on the component row wins over whatever LeggiArticolo set.
            if (!FunzioniNumeriche.IsNullOrZero(distintadb.IdUnitaMisura)) movimentoarticolodb.IdUnitaMisura = distintadb.IdUnitaMisura;
            // Example: quantita 5 and a component quantity of 2 per unit give 10.
            movimentoarticolodb.QuantitaImputata = quantita * distintadb.Quantita;
            movimentoarticolodb.PrezzoUnitarioImputato = distintadb.ValoreUnitario; 
            movimentoarticolodb.DescrizioneRigo = pArticolo.Descrizione;
            if (InfoGlobali.LicenzaUso == "919") movimentoarticolodb.CoefficienteCaricoScarico = quantcs;
            // Order matters: unit price and quantity are derived from the QuantitaImputata and
            // PrezzoUnitarioImputato set above, excise values follow, and totals come last before
            // the row is stored.
            MovimentiMagazzino.CalcoloPrezzoUnitario(movimentoarticolodb, pArticolo, documentomagazzinodb,dgm);
            MovimentiMagazzino.CalcoloQuantita(movimentoarticolodb.QuantitaImputata, movimentoarticolodb,dgm);
            Accise.ValoriAccise(movimento.DataDocumento, movimento.utifRegistro, movimentoarticolodb, pArticolo,
                                documentomagazzinodb,dgm);
            MovimentiMagazzino.CalcoloTotaliArticolo(movimento, movimentoarticolodb, pArticolo, documentomagazzinodb, null,
                                                     new CalcoloPrezzi(), false, false, swCoefficiente, swMisura, true,
                                                     true, dgm);
            MovimentiMagazzino.AggiornaRigo(movimentoarticolodb,movimento.DataDocumento.Year,(int)movimento.Sezionale, idprovenienza, true);
        }
        // Document totals are recomputed once after all rows are written, and only when the caller
        // asks for it.
        if (swtotali) MovimentiMagazzino.CalcoloTotaleDocumento(documentomagazzino, movimento, false,dgm);
       
    }    
    #endregion
    #region gestione distintabase
    /// <summary>
    /// Reads the components of whichever article iddistinta was last set to.
    /// </summary>
    public static ObservableCollection<Model.DistintaBase> GetDistinta()
    {
        return LeggiDistinta();
    }

    public static ObservableCollection<Model.DistintaBase> GetDistinta(int id)
    {
        // Stays set after the call, so a later GetDistinta() reads the same article.
        iddistinta = id;
        return LeggiDistinta();
    }

    /// <summary>
    /// The component rows of the article iddistinta, ordered by Progressivo, each with its
    /// component's code, description and producer and the code of its unit of measure.
    /// </summary>
    private static ObservableCollection<Model.DistintaBase> LeggiDistinta()
    {
        var lista = new ObservableCollection<Model.DistintaBase>();
        string cmd = "select distintabase.Id, distintabase.IdArticolo, distintabase.Progressivo, distintabase.IdArticoloFiglio, distintabase.Quantita, ";
        cmd = cmd + "distintabase.PrezzoAcquisto, distintabase.PrezzoVendita, distintabase.IdUnitaMisura, ";
        cmd = cmd + "articoli.Codice, articoli.Descrizione, produttori.Descrizione as Produttore, unitamisure.Codice as UnitaMisura ";
        cmd = cmd + "from distintabase ";
        // Inner join: a row whose child article no longer exists is not returned.
        cmd = cmd + "inner join articoli on articoli.Id = distintabase.IdArticoloFiglio ";
        cmd = cmd + "left outer join produttori on produttori.Id = articoli.IdProduttore ";
        cmd = cmd + "left outer join unitamisure on unitamisure.Id = distintabase.IdUnitaMisura ";
        // The query is parameterized on iddistinta, and ordering by Progressivo fixes the
        // component order that the explosion and the tree follow.
        cmd = cmd + "where distintabase.IdArticolo = @idarticolo order by distintabase.Progressivo";

        using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
        {
            using (System.Data.Common.DbCommand command = Microsoft.EntityFrameworkCore.RelationalDatabaseFacadeExtensions.GetDbConnection(db.Database).CreateCommand())
            {
                command.CommandText = cmd;
                command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", iddistinta, System.Data.DbType.Int32));
                // A raw DbCommand needs its connection open before ExecuteReader, so the context's
                // connection is opened here.
                Microsoft.EntityFrameworkCore.RelationalDatabaseFacadeExtensions.OpenConnection(db.Database);
                using (System.Data.Common.DbDataReader reader = command.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        Model.DistintaBase riga = new Model.DistintaBase();
                        // Id, IdArticolo and IdArticoloFiglio are cast without a null check. The
                        // other columns keep their defaults when NULL.
                        riga.Id = (int)reader["Id"];
                        riga.IdArticolo = (int)reader["IdArticolo"];
                        if (reader["Progressivo"] != DBNull.Value) riga.Progressivo = (short)reader["Progressivo"];
                        riga.IdArticoloFiglio = (int)reader["IdArticoloFiglio"];
                        if (reader["Quantita"] != DBNull.Value) riga.Quantita = (decimal)reader["Quantita"];
                        if (reader["PrezzoAcquisto"] != DBNull.Value) riga.PrezzoAcquisto = (decimal)reader["PrezzoAcquisto"];
                        if (reader["PrezzoVendita"] != DBNull.Value) riga.PrezzoVendita = (decimal)reader["PrezzoVendita"];
                        if (reader["IdUnitaMisura"] != DBNull.Value) riga.IdUnitaMisura = (int)reader["IdUnitaMisura"];
                        if (reader["Codice"] != DBNull.Value) riga.CodiceArticoloFiglio = (string)reader["Codice"];
                        if (reader["Descrizione"] != DBNull.Value) riga.DescrizioneArticoloFiglio = (string)reader["Descrizione"];
                        if (reader["Produttore"] != DBNull.Value) riga.ProduttoreArticoloFiglio = (string)reader["Produttore"];
                        if (reader["UnitaMisura"] != DBNull.Value) riga.UnitaMisura = (string)reader["UnitaMisura"];
                        lista.Add(riga);
                    }
                    reader.Close();
                }
            }
        }
        return lista;
    }

    /// <summary>
    /// Rebuilds the static result list on every call, so a second explosion discards the first
    /// one's result. Each top-level line starts from bridator own quantity.
    /// </summary>
    public static ObservableCollection<DistintaBasedettaglio> EsplosioneDistintaBase(
        ObservableCollection<Model.DistintaBase> ListaDistintaBase, int? iddeposito, int esercizio,short sezionale,DateTime datadocumento, string tipovalore,Dgmagazzino dgm)
    {
        ListaDbDettaglio = new ObservableCollection<DistintaBasedettaglio>();
        decimal quantita = 0;

        foreach (var item in ListaDistintaBase)
        {
            // Top-level quantity per unit of the parent. Deeper levels are multiplied onto it in
            // aggiornaDbdettaglio.
            quantita = item.Quantita;
            aggiornaDbdettaglio(quantita, item, iddeposito, esercizio,sezionale, datadocumento, tipovalore,dgm);
        }
        return ListaDbDettaglio;
    }

    /// <summary>
    /// Walks the children of item. Each child's quantity is multiplied by the incoming one, for
    /// example 2 × 3 = 6. A child that has children of bridator own is expanded recursively. A child
    /// with none is stored as a leaf.
    /// </summary>
    private static void aggiornaDbdettaglio(decimal quantita, Model.DistintaBase item, int? iddeposito, int esercizio,short sezionale, DateTime datadocumento, string tipovalore,Dgmagazzino dgm)
    {
        var listadistinte = new ObservableCollection<Model.DistintaBase>();
        // Lists the components of this row's child article.
        iddistinta = item.IdArticoloFiglio;
        listadistinte = LeggiDistinta();
        var _quantita = quantita;
        swDistintaBasetrovato = false;
        foreach (var item1 in listadistinte)
         {
            swDistintaBasetrovato = false;
            // Cumulated quantity per unit of the top article, for example 4 × 0.5 = 2.
            _quantita = quantita * item1.Quantita;
            var listadistinte1 = new ObservableCollection<Model.DistintaBase>();
            iddistinta = item1.IdArticoloFiglio;
            // Reads the grandchildren to decide whether item1 is itself an assembly.
            listadistinte1 = LeggiDistinta();
            foreach (var item2 in listadistinte1)
            {
                swDistintaBasetrovato = true;
                // Each grandchild row is passed on together with item1's cumulated quantity.
                aggiornaDbdettaglio(_quantita, item2, iddeposito, esercizio,sezionale, datadocumento, tipovalore,dgm);
            }
            if (!swDistintaBasetrovato)
            {
                swDistintaBasetrovato = true;
                memorizzaDbEsplosione(_quantita, item1, iddeposito, esercizio,sezionale, datadocumento, tipovalore,dgm);
            }
        }
        // When the flag is still false here, item itself is stored as a leaf. If the loop did not
        // run, _quantita still equals the incoming quantita.
        if (!swDistintaBasetrovato)
        {
            memorizzaDbEsplosione(_quantita, item, iddeposito, esercizio, sezionale, datadocumento, tipovalore,dgm);
        }
    }

    /// <summary>
    /// Adds one leaf to ListaDbDettaglio, or merges it into an existing entry for the same article.
    /// A new entry takes the unit of measure code from the row, or from the article's default unit
    /// when the row has none, and a unit value chosen by tipovalore.
    /// </summary>
    private static void memorizzaDbEsplosione(decimal quantita, Model.DistintaBase item, int? iddeposito, int esercizio, short sezionale, DateTime datadocumento, string tipovalore,Dgmagazzino dgm)
    {
        var dettaglio = new DistintaBasedettaglio();
        // Looks up by article, so the same component reached through different branches becomes a
        // single entry.
        dettaglio = ListaDbDettaglio.Where(dati => dati.IdArticolo == item.IdArticoloFiglio).FirstOrDefault();
        if (dettaglio == null)
        {
            dettaglio = new DistintaBasedettaglio();
            dettaglio.IdArticolo = item.IdArticoloFiglio;
            dettaglio.CodiceArticolo = item.CodiceArticoloFiglio;
            dettaglio.ProduttoreArticolo = item.ProduttoreArticoloFiglio;
            dettaglio.DescrizioneArticolo = item.DescrizioneArticoloFiglio;
            dettaglio.Quantita = quantita;
            dettaglio.IdUnitaMisura = item.IdUnitaMisura;
            dettaglio.ValoreUnitario = 0;
            var ium = 0;
            if (!FunzioniNumeriche.IsNullOrZero(item.IdUnitaMisura)) ium = item.IdUnitaMisura.Value;
            else ium = ArchiviProvider.GetArticoloUM(item.IdArticoloFiglio);
            dettaglio.UnitaMisura = ArchiviProvider.GetCodiceUM(ium);
            // Without a deposit or a valuation code, the entry keeps ValoreUnitario 0 and no stock
            // is computed.
            if (iddeposito != null && tipovalore != null)
            {
                var vGiacenza = new GiacenzeCalcolo();
                // Stock figures for the deposit, year and sezionale, computed up to 31 December of
                // esercizio.
                vGiacenza = Giacenze.CalcoloGiacenze(dettaglio.IdArticolo, iddeposito.Value, esercizio, sezionale, new DateTime(esercizio, 12, 31),
                    datadocumento,dgm);
                decimal ValoreUnitario = 0;

                // A code that is not listed leaves the value at 0, which then goes through the
                // fallback below.
                switch (tipovalore)
                {
                    case "S":
                        ValoreUnitario = (decimal)item.PrezzoAcquisto;
                        break;
                    case "U": //Ultimo         
                        ValoreUnitario = vGiacenza.CostoUltimo;
                        break;
                    case "M": //MEDIA         
                        // Average of loads, or of internal loads when that is zero.
                        ValoreUnitario = vGiacenza.CarichiMedia;
                        if (ValoreUnitario == 0) ValoreUnitario = vGiacenza.CarichiInterniMedia;
                        break;
                    case "V":  //Prezzo di Vendita
                        ValoreUnitario = (decimal)item.PrezzoVendita;
                        break;
                    case "I": //Inziale medio         
                        ValoreUnitario = vGiacenza.InizialeMedia;
                        break;
                    case "T": //Scarichi medio         
                        ValoreUnitario = vGiacenza.ScarichiMedia;
                        break;
                    case "P": //Prezzo medio ponderato         
                        ValoreUnitario = vGiacenza.Cmp;
                        break;
                    case "F": //Calcolo FiFo       
                        ValoreUnitario = Prezzi.CalcoloFiFo(esercizio, vGiacenza.Esistenza, dettaglio.IdArticolo, iddeposito.Value,
                            vGiacenza.InizialeMedia, vGiacenza.CarichiMedia, vGiacenza.CostoUltimo,
                            vGiacenza.CarichiInterniMedia, sezionale, dgm);
                        break;
                 }
                // Fallback for a zero value: last cost, then initial average, then the row's
                // purchase price. For example, "M" with both averages at 0 and a last cost of 12.5
                // gives 12.5.
                if (ValoreUnitario == 0)
                {
                    if (vGiacenza.CostoUltimo != 0) ValoreUnitario = vGiacenza.CostoUltimo ;
                    if (ValoreUnitario == 0 && vGiacenza.InizialeMedia != 0) ValoreUnitario = vGiacenza.InizialeMedia ;
                    if (ValoreUnitario == 0 && item.PrezzoAcquisto != null && item.PrezzoAcquisto != 0) ValoreUnitario = (decimal)item.PrezzoAcquisto;
                 }

                dettaglio.ValoreUnitario = ValoreUnitario;
            }

            ListaDbDettaglio.Add(dettaglio);
        }
       else
        {
            // Merge: quantities add up (6 + 2 = 8), while the unit value set for the first
            // occurrence is kept. Removing and re-adding the entry moves it to the end of the
            // list.
            ListaDbDettaglio.Remove(dettaglio);
            dettaglio.Quantita = dettaglio.Quantita + quantita;
            ListaDbDettaglio.Add(dettaglio);
        }
    }
    /// <summary>
    /// Rebuilds the tree from scratch. Roots are ordered by Progressivo, and rows with Id 0 are
    /// skipped. Every node starts expanded and keeps bridator row in Tag.
    /// </summary>
    public static void CaricaTreeView(TreeView TreeDistintaBase, ObservableCollection<Model.DistintaBase> ListaDistintaBase)
    {
        // Clears the existing nodes so that repeated loads do not duplicate them.
        TreeDistintaBase.Items.Clear();
        listaDistintaBase = new ObservableCollection<Model.DistintaBase>();
        var listaordinata = ListaDistintaBase.OrderBy(o => o.Progressivo);
        foreach (var item in listaordinata)
        {
            if (item.Id != 0)
            {
                var li = new TreeViewItem();
                // WPF element names must be valid identifiers, so the numeric Id gets a letter
                // prefix.
                li.Name = "Tree" + item.Id.ToString();
                if (item.ProduttoreArticoloFiglio != null)
                    li.Header = item.CodiceArticoloFiglio.Trim() +
                                " - " + item.ProduttoreArticoloFiglio.Trim() +
                                " - " + item.UnitaMisura + " - " + item.DescrizioneArticoloFiglio.Trim();
                else
                    li.Header = item.CodiceArticoloFiglio.Trim() +
                                " - " + item.UnitaMisura + " - " + item.DescrizioneArticoloFiglio.Trim();

                li.IsExpanded = true;
                li.Tag = item;
                var listadistinte = new ObservableCollection<Model.DistintaBase>();
                // Reads the child article's components so its subtree can be built.
                iddistinta = item.IdArticoloFiglio;
                listadistinte = LeggiDistinta();
                treenodi(li, item.Id, listadistinte);            
                TreeDistintaBase.Items.Add(li);
            }
        }
    }
    /// <summary>
    /// Adds one expanded child node for each row of listafigli whose IdArticolo equals idparent,
    /// ordered by Progressivo. Each node gets the same header format and keeps its row in Tag, and
    /// the method then recurses with the component list of that row's child article.
    /// </summary>
    private static void treenodi(TreeViewItem li,int idparent,ObservableCollection<Model.DistintaBase> listafigli)
    {
        var listaordinata = listafigli.Where(x => x.IdArticolo == idparent).OrderBy(o => o.Progressivo);
        foreach (var item in listaordinata)
        {
            var subli = new TreeViewItem();
            subli.Name = "Tree" + item.Id.ToString();
            if (item.ProduttoreArticoloFiglio != null)
                subli.Header = item.CodiceArticoloFiglio.Trim() +
                               " - " + item.ProduttoreArticoloFiglio.Trim() +
                               " - " + item.UnitaMisura + " - " + item.DescrizioneArticoloFiglio.Trim();
                else
                    subli.Header = item.CodiceArticoloFiglio.Trim() +
                                   " - " + item.UnitaMisura + " - " + item.DescrizioneArticoloFiglio.Trim();
                subli.IsExpanded = true;
                subli.Tag = item;
                var listadistinte = new ObservableCollection<Model.DistintaBase>();
                iddistinta = item.IdArticoloFiglio;
                listadistinte = LeggiDistinta();
                treenodi(subli, item.Id, listadistinte);
            li.Items.Add(subli);
        }

    }

    #endregion
    #endregion
}
