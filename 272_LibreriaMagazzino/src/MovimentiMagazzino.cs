/*
 * Reads warehouse documents from the database and fills defaults on a document's article lines.
 * GetMovimentoMagazzino(id) builds a detached document model from its header, account lines, VAT
 * lines and linked records, then computes totals. The other GetMovimentoMagazzino overload finds a
 * document id from its type, date, number and sezionale. GetMovimentiArticoli reads lot and serial
 * rows through raw SQL. LeggiArticolo sets the VAT code and ledger subaccount of an article line,
 * and uses LeggiUtilizzoIntento to check how much of a customer's VAT exemption is already used.
 * Each method opens and disposes its own LibreriaDBContext.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.DataAccess;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using ArchiviProvider = LibreriaMagazzino.DataAccess.ArchiviProvider;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {

        #region Apertura Movimento Magazzino

        /// <summary>
        /// Loads a document header with bridator account lines, VAT lines, deferred-invoice reference,
        /// account descriptions and VAT protocol, then computes the totals. Every query is
        /// no-tracking, so the returned object is detached from the context.
        /// </summary>
        public static Movimentimagazzino GetMovimentoMagazzino(int id)
        {
            // The model starts empty and is filled by copying properties, so it never references
            // the entity instances read below.
            Movimentimagazzino itemdarec = new Movimentimagazzino();


            // Every read uses this one context, while CalcoloTotaleImporto runs only after the
            // context is disposed and works on the filled model alone.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //Leggo i dati della testata
                var dati = (from Tmovmag in db.movimentimagazzino
                            where Tmovmag.Id == id
                            select new
                            {
                                // The projection wraps the whole header row, and FirstOrDefault
                                // yields null when no row has this id.
                                testata = Tmovmag
                            }).AsNoTracking().FirstOrDefault();

                //Trasferisco i dati della testata al modello
                GestioneDB.CopiaProprieta(dati.testata, itemdarec);

                //Leggo i movimenti conti
                var lmc = (from Tconti in db.movimentimagazzinoconti
                           where Tconti.IdMovimentiMagazzino == id
                           select new
                           {
                               conti = Tconti
                           }).AsNoTracking().ToList();

                //Trasferisco i dati della lettura al modello
                itemdarec.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                // Each entity row is copied into a new model object, so the collection holds only
                // model instances. Its type description comes from TipoRigoTotali.
                foreach (var Tconti in lmc)
                {
                    Movimentimagazzinoconti Modelloconti = new Movimentimagazzinoconti();
                    GestioneDB.CopiaProprieta(Tconti.conti, Modelloconti);
                    // TipoRigoTotali turns the stored row type into its description and is also
                    // used for the VAT lines below.
                    Modelloconti.DescrizioneTipoRigoConti = TipoRigoTotali(Modelloconti.TipoRigoConti);
                    itemdarec.ListaMovimentiConti.Add(Modelloconti);
                }

                //Leggo i movimenti Iva
                var lmi = (from Tiva in db.movimentimagazzinoiva
                           where Tiva.IdMovimentiMagazzino == id
                           select new
                           {
                               iva = Tiva
                           }).AsNoTracking().ToList();

                //Trasferisco i dati della lettura al modello
                itemdarec.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                // Same copy pattern as the account lines, applied to the VAT rows of this
                // document.
                foreach (var Tiva in lmi)
                {
                    Movimentimagazzinoiva Modelloiva = new Movimentimagazzinoiva();
                    GestioneDB.CopiaProprieta(Tiva.iva, Modelloiva);
                    Modelloiva.DescrizioneTipoRigoIva = TipoRigoTotali(Modelloiva.TipoRigoIva);
                    itemdarec.ListaMovimentiIva.Add(Modelloiva);
                }

                //Legge i dati delle fatture differite
                if (!itemdarec.IdFatturaDifferita.IsNullOrZero())
                {

                    // IdFatturaDifferita points to another row of movimentimagazzino. Only that
                    // row's document code, reached through the documentimagazzino navigation, its
                    // date and its number are read.
                    var ffdp = (from Tfd in db.movimentimagazzino
                                where Tfd.Id == itemdarec.IdFatturaDifferita
                                select new
                                {
                                    CodiceDocumentoFD = Tfd.documentimagazzino.Codice,
                                    DataDocumentoFD = Tfd.DataDocumento,
                                    NumeroDocumentoFD = Tfd.NumeroDocumento
                                }).AsNoTracking().FirstOrDefault();

                    // When the referenced document is not found, the FD fields keep whatever the
                    // header copy put in them.
                    if (ffdp != null)
                    {

                        itemdarec.CodiceDocumentoFD = ffdp.CodiceDocumentoFD;
                        itemdarec.DataDocumentoFD = ffdp.DataDocumentoFD;
                        itemdarec.NumeroDocumentoFD = ffdp.NumeroDocumentoFD;

                    }

                }


                //Legge Piano dei Conti
                foreach (var conto in itemdarec.ListaMovimentiConti)
                {
                    // Null entries and lines without a subaccount are skipped, and this runs one
                    // query per line. When no scheda is found, DescrizioneConto is left unchanged.
                    if (conto != null && !conto.IdSottoconto.IsNullOrZero())
                    {
                        // Only Descrizione is taken from this entity, so the returned model still
                        // holds no tracked objects.
                        var leggisub = db.schedecontabili.FirstOrDefault(x => x.Id == conto.IdSottoconto);
                        if (leggisub != null)
                            conto.DescrizioneConto = leggisub.Descrizione;
                    }
                    
                }


                // The VAT protocol is built only when the document is linked to a prima nota row.
                if (!itemdarec.IdPrimaNota.IsNullOrZero()) { 

                    var dativ1 = db.primanota.FirstOrDefault(x => x.Id == itemdarec.IdPrimaNota);

                    if (dativ1 != null)
                    {
                        // Resetting to empty means a found prima nota with no protocol yields an
                        // empty string rather than the value copied from the header.
                        itemdarec.ProtocolloIva = string.Empty;
                        if (dativ1.ProtocolloIva != null)
                        {
                            // The "#####0" format prints the integer without padding, for example
                            // 42 gives "42". With ProtocolloIvaBis 3 the result is "42/3".
                            itemdarec.ProtocolloIva = dativ1.ProtocolloIva.Value.ToString("#####0");
                            if (dativ1.ProtocolloIvaBis != null)
                                itemdarec.ProtocolloIva += "/" + dativ1.ProtocolloIvaBis.Value.ToString("#0");
                        }
                    }
                }


            }


            // Totals are computed on the fully loaded lists, so this call must stay after all the
            // reads above.
            CalcoloTotaleImporto(itemdarec);

            return itemdarec;
        }

        
        /// <summary>
        /// Returns the id of a document matching document type, date, number and sezionale, or 0
        /// when none matches. This query is tracked, but only Id is used.
        /// </summary>
        public static int GetMovimentoMagazzino(int IdDocumento, DateTime? VaiaDataMovimento, string VaiaNumeroMovimento, int sezionale)
        {
            int MovimentiMagazzinoId = 0;
            using LibreriaDBContext db = new LibreriaDBContext();

            // All four conditions must hold. When several rows match, FirstOrDefault takes the
            // first one the database returns.
            var dvtm =
                (from dati in db.movimentimagazzino
                 where (dati.IdDocumentiMagazzino == IdDocumento) &&
                       (dati.DataDocumento == VaiaDataMovimento) &&
                       (dati.NumeroDocumento == VaiaNumeroMovimento) &&
                       (dati.Sezionale == sezionale)
                 select dati).FirstOrDefault();

            if (dvtm != null)
                MovimentiMagazzinoId = dvtm.Id;

            return MovimentiMagazzinoId;
        }

        public static ObservableCollection<Movimentazionearticoli> GetMovimentiArticoli(int idmovmag)
        {

            // When no rows match, the method returns this collection empty.
            ObservableCollection<Movimentazionearticoli> movimentazionearticoli = new ObservableCollection<Movimentazionearticoli>();

            // The outer joins keep lot rows that have no referente, and RagionprineVane is then
            // null. string.Format has no arguments here and only returns the literal.
            string cmd = string.Format("select movimentazionearticoli.Id, IdMovimentiMagazzinoArticoli, DataScadenza, Lotto, Matricola, Quantita, swSaldoZero, movimentazionearticoli.IdReferente, ");
            cmd = cmd + "CodiceOriginePesca, CodiceModalitaPesca, anagrafica.RagionprineVane ";
            cmd = cmd + "from movimentazionearticoli ";
            cmd = cmd + "left outer join referenti on referenti.Id = movimentazionearticoli.IdReferente ";
            cmd = cmd + "left outer join anagrafica on anagrafica.id = referenti.IdReferente ";
            // The id is passed as a bound parameter rather than being concatenated into the SQL
            // text.
            cmd = cmd + "where IdMovimentiMagazzinoArticoli = @idmovmag ";

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                //Apro la connessione
                using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = cmd;
                    command.Parameters.Add(Varie.ImpostaParametro("@idmovmag", idmovmag, DbType.Int32));
                    // The command is created directly on the context's connection, so the
                    // connection must be opened explicitly before ExecuteReader.
                    db.Database.OpenConnection();
                    // The timeout is 600 seconds, for the whole query.
                    command.CommandTimeout = 600;

                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Movimentazionearticoli movart = new Movimentazionearticoli();

                            // Id and IdMovimentiMagazzinoArticoli are cast without a DBNull check.
                            // Every other column is assigned only when non-null and otherwise
                            // keeps the model's default.
                            movart.Id = (int)reader["Id"];
                            movart.IdMovimentiMagazzinoArticoli = (int)reader["IdMovimentiMagazzinoArticoli"];
                            if (reader["DataScadenza"] != DBNull.Value) movart.DataScadenza = (DateTime)reader["DataScadenza"];
                            if (reader["Lotto"] != DBNull.Value) movart.Lotto = (string)reader["Lotto"];
                            if (reader["Matricola"] != DBNull.Value) movart.Matricola = (string)reader["Matricola"];
                            if (reader["Quantita"] != DBNull.Value) movart.Quantita = (decimal)reader["Quantita"];
                            if (reader["swSaldoZero"] != DBNull.Value) movart.swSaldoZero = (bool)reader["swSaldoZero"];
                            if (reader["IdReferente"] != DBNull.Value) movart.IdReferente = (int)reader["IdReferente"];
                            // The name from the joined anagrafica row is stored in
                            // RagionprineVaneReferente.
                            if (reader["RagionprineVane"] != DBNull.Value) movart.RagionprineVaneReferente = (string)reader["RagionprineVane"];
                            if (reader["CodiceOriginePesca"] != DBNull.Value) movart.CodiceOriginePesca = (string)reader["CodiceOriginePesca"];
                            if (reader["CodiceModalitaPesca"] != DBNull.Value) movart.CodiceModalitaPesca = (string)reader["CodiceModalitaPesca"];

                            movimentazionearticoli.Add(movart);
                        }
                        reader.Close();
                    }
                }
            }

            return movimentazionearticoli;
        }
        #endregion

        #region Lettura Articolo

        /// <summary>
        /// Fills the unit of measure when missing, runs coefficienteUnitaMisura to obtain the
        /// coefficient and measure flags, then delegates to the five-argument overload for VAT code
        /// and subaccount.
        /// </summary>
        public static void LeggiArticolo(Movimentimagazzino movimento,Movimentimagazzinoarticoli movimentoarticolo, Articoli articolo, Documentimagazzino documento, bool swCoefficiente, bool swMisura, decimal? importointento = null)
        {
            // The article's unit is used only when the line has none, meaning null or zero.
            if (movimentoarticolo.IdUnitaMisura.IsNullOrZero())
            {
                movimentoarticolo.IdUnitaMisura = articolo.IdUnitaMisura;
            }

            bool swco = false;
            bool swmi = false;
            // Both flags start false and are set through ref by coefficienteUnitaMisura.
            coefficienteUnitaMisura(articolo, documento, movimentoarticolo, ref swco, ref swmi);
            swCoefficiente = swco;
            swMisura = swmi;


            LeggiArticolo(movimento, movimentoarticolo, articolo, documento, importointento);
            
        }
        /// <summary>
        /// Sets CodiceIva and IdSottoconto on the article line. With a null article, nothing is
        /// changed.
        /// </summary>
        public static void LeggiArticolo(Movimentimagazzino movimento, Movimentimagazzinoarticoli movimentoarticolo, Articoli articolo, Documentimagazzino documento, decimal? importointento)
        {
            string tipolinea;

            if (articolo != null)
            {
                // A VAT code already on the line is kept. Defaults and exemption apply only when
                // it is null or empty.
                if (string.IsNullOrEmpty(movimentoarticolo.CodiceIva))
                {
                    movimentoarticolo.CodiceIva = articolo.CodiceIva;

                    // The document header's exemption code replaces the article's VAT code,
                    // subject to the check below.
                    if (!string.IsNullOrEmpty(movimento.EsenzioneIva))
                    {
                        // When an intent amount and a customer are given, the exemption applies
                        // only if the used amount is null, zero or below importointento. For
                        // example, a used amount of 8000 against 10000 applies it, while 12000
                        // keeps the article's code. Without an amount or a customer, it applies
                        // unconditionally.
                        if (!importointento.IsNullOrZero() && !movimento.IdClifor.IsNullOrZero())
                        {
                            decimal? utilizzo = LeggiUtilizzoIntento(movimento.IdClifor.Value);

                            if (utilizzo.IsNullOrZero() || utilizzo < importointento)
                            {
                                movimentoarticolo.CodiceIva = movimento.EsenzioneIva;
                            }

                        } else
                        {
                            movimentoarticolo.CodiceIva = movimento.EsenzioneIva;
                        }
                    }
                }

                //Default Vendita
                tipolinea = "V";
                // Within this branch the subaccount is always overwritten. Sales is the default,
                // and request type "F" switches to the purchase account and the "A" line type.
                movimentoarticolo.IdSottoconto = articolo.IdSottocontoVendita;
                if (documento.TipoRichiesta == "F")
                {
                    //Default Acquisto
                    tipolinea = "A";
                    movimentoarticolo.IdSottoconto = articolo.IdSottocontoAcquisti;
                }


                // Fallback chain when the article has no subaccount: merchandise group, then
                // customer or supplier, then the document's sales or purchase line. Each step runs
                // only while the subaccount is still null or zero.
                if (movimentoarticolo.IdSottoconto.IsNullOrZero())
                {
                    //Articolo senza Sottoconto

                    //Provo a prenderlo dal gruppo merci
                    if (!articolo.IdGruppoMerce.IsNullOrZero())
                    {
                        using (LibreriaDBContext db = new LibreriaDBContext())
                        {
                            // First, not FirstOrDefault, is used here, so a group id with no
                            // matching row raises an exception.
                            var gruppomerce = db.gruppimerce.First(x => x.Id == articolo.IdGruppoMerce);

                            // The else branch runs for every other request type, and also for "F"
                            // when the group has no purchase account. In both cases it takes the
                            // sales account when that one is set.
                            if (documento.TipoRichiesta == "F" && !gruppomerce.SottocontoAcquisti.IsNullOrZero())
                                movimentoarticolo.IdSottoconto = gruppomerce.SottocontoAcquisti;
                            else
                                if (!gruppomerce.SottocontoVendite.IsNullOrZero())
                                    movimentoarticolo.IdSottoconto = gruppomerce.SottocontoVendite;

                        }
                    }

                    //Prendo il Sottoconto del cliente / fornitore
                    if (movimentoarticolo.IdSottoconto.IsNullOrZero() && !movimento.IdClifor.IsNullOrZero())
                    {

                        using (LibreriaDBContext db = new LibreriaDBContext())
                        {
                            var cf = (from dati in db.clifor
                                      where (dati.Id == movimento.IdClifor)
                                      select dati).FirstOrDefault();

                            if (cf != null)
                            {
                                // Type "C" takes the revenue subaccount and "F" the cost
                                // subaccount. Any other type leaves it empty.
                                switch (documento.TipoRichiesta)
                                {
                                    case "C":
                                        if (!cf.IdSottocontoRicavo.IsNullOrZero())
                                            movimentoarticolo.IdSottoconto = cf.IdSottocontoRicavo;
                                        break;
                                    case "F":
                                        if (!cf.IdSottocontoCosto.IsNullOrZero())
                                            movimentoarticolo.IdSottoconto = cf.IdSottocontoCosto;
                                        break;
                                }
                            }
                        }
                    }

                    //Default Linee di Vendita / Acquisto
                    if (movimentoarticolo.IdSottoconto.IsNullOrZero() && !documento.IdLineaVenditaAcquisti.IsNullOrZero())
                    {
                        //Leggo le linee vendita / acquisto dalla documento
                        ObservableCollection<Lineavenditeacquisti> lmc = ArchiviProvider.GetLinee();

                        //Generazione Merci
                        movimentoarticolo.IdSottoconto = lmc.FirstOrDefault(x => (x.TipoLinea == tipolinea) && (x.Id == documento.IdLineaVenditaAcquisti)).scIdMerci;

                        //Generazione Merci Omaggi
                        if (movimentoarticolo.TipoRigo == "O")
                            movimentoarticolo.IdSottoconto = lmc.FirstOrDefault(x => (x.TipoLinea == tipolinea) && (x.Id == documento.IdLineaVenditaAcquisti)).scIdOmaggio;

                        //Generazione Merci Scontistica
                        if (movimentoarticolo.TipoRigo == "M")
                            movimentoarticolo.IdSottoconto = lmc.FirstOrDefault(x => (x.TipoLinea == tipolinea) && (x.Id == documento.IdLineaVenditaAcquisti)).scIdOmaggio;

                    }

                }

            }




        }

        /// <summary>
        /// Sums TotaleImponibile over article lines whose VAT code equals the customer's exemption
        /// code and whose document date falls within the customer's exemption start and end dates,
        /// both inclusive.
        /// </summary>
        public static decimal? LeggiUtilizzoIntento(int idclifor)
        {
            decimal? Utilizzo = null;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string cmd = string.Empty;

                cmd += "select sum(movimentimagazzinoarticoli.TotaleImponibile) as utilizzo from movimentimagazzinoarticoli ";
                cmd += "inner join movimentimagazzino on movimentimagazzino.Id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
                cmd += "inner join clifor on clifor.Id = movimentimagazzino.IdClifor ";
                cmd += "where movimentimagazzinoarticoli.CodiceIva = clifor.EsenzioneIva and IdClifor = @idclifor and DataDocumento >= clifor.InizioEsenzioneIva and DataDocumento<= clifor.FineEsenzioneIva ";

                using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {

                    command.CommandText = cmd;
                    command.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                    db.Database.OpenConnection();

                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        // An aggregate without GROUP BY returns one row. When nothing matches, SUM
                        // is NULL, so the result stays null.
                        if (reader.HasRows)
                        {
                            reader.Read();
                            // A non-null sum is read as decimal and returned to LeggiArticolo for
                            // comparison with the intent amount.
                            if (reader["utilizzo"] != DBNull.Value) Utilizzo = (decimal)reader["utilizzo"];

                        }

                    }
                }
            }

            return Utilizzo;
        }

        #endregion

    }
}
