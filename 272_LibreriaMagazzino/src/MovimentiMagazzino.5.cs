/*
 * Saves warehouse movements with Entity Framework contexts and raw SQL. It covers a movement
 * header with its account and VAT lines, each article line with its bill-of-materials components,
 * a derived copy of a line in a linked document, and the stock rows for an article's warehouse,
 * year and sezionale. It also deletes lines and their dependent rows. Every method opens its own
 * LibreriaDBContext, so each save is committed before the next call starts and no single
 * transaction spans them. AggiornaArticolo drives AggiornaRigo, and CancellaRighi drives the
 * recursive CancellaRigo.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;

namespace LibreriaMagazzino
{
    public static partial class MovimentiMagazzino
    {
        #region Metodi Pubblici

        /// <summary>
        /// Aggiorna il movimento di magazzino
        /// </summary>
        public static bool AggiornaMovimento(Movimentimagazzino itemdarec, bool nuovo)
        {
            // Rewrites the movement header and replaces all of bridator account and VAT lines. Returns
            // false if the old totals cannot be cleared or any save fails.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The header is either a fresh entity or the stored row. For a stored row the
                // account and VAT lines are wiped first, because the loops below always insert
                // them again as new rows instead of updating them.
                Libreria.Model.movimentimagazzino dataread = null;
                if (nuovo || (itemdarec.Id == 0))
                {
                    dataread = new Libreria.Model.movimentimagazzino();
                }
                else
                {
                    // If the stored Id no longer exists, dataread stays null and the totals
                    // cleanup is skipped.
                    dataread = db.movimentimagazzino.FirstOrDefault(z => z.Id == itemdarec.Id);
                    if (dataread != null)
                    {
                        if (!Cancellatotali(dataread.Id))
                            return false;
                    }
                }

                // A zero in these optional keys means none. It is turned into null before copying,
                // so the stored row gets a null reference instead of key 0.
                if (itemdarec.IdTipoIncasso01 == 0)
                    itemdarec.IdTipoIncasso01 = null;
                if (itemdarec.IdTipoIncasso02 == 0)
                    itemdarec.IdTipoIncasso02 = null;
                if (itemdarec.IdTipoIncasso03 == 0)
                    itemdarec.IdTipoIncasso03 = null;
                if (itemdarec.IdTipoIncasso04 == 0)
                    itemdarec.IdTipoIncasso04 = null;
                if (itemdarec.IdVettore == 0)
                    itemdarec.IdVettore = null;

                Libreria.GestioneDB.CopiaProprieta(itemdarec, dataread);

                // UtenteModifica is stamped with the current user only when the incoming Id is
                // non-zero, even if nuovo is true. A header with Id 0 keeps the copied value.
                if (itemdarec.Id != 0)
                    dataread.UtenteModifica = InfoGlobali.CodiceUtente;

                if (nuovo || (itemdarec.Id == 0))
                {
                    db.movimentimagazzino.Add(dataread);
                }
                // Salvadati returns a success flag. Everything below, including the account and
                // VAT lines, runs only when the header save succeeded.
                bool esito = Libreria.GestioneDB.Salvadati(db);
                if (esito)
                {
                    // If the generated key did not come back, the entity is removed and added
                    // again with two direct SaveChanges calls so the second insert fills Id. The
                    // same pattern follows every insert in this class.
                    if (dataread.Id == 0)
                    {
                        db.movimentimagazzino.Remove(dataread);
                        db.SaveChanges();
                        db.movimentimagazzino.Add(dataread);
                        db.SaveChanges();
                    }
                    // The new Id is written back to the caller's object, so later saves of the
                    // same movement update it instead of inserting another header.
                    itemdarec.Id = dataread.Id;

                    //vado a salvare i dati dei conti
                    if (itemdarec.ListaMovimentiConti != null)
                    {
                        // Each account line is copied into a new entity with Id forced to 0,
                        // linked to the header and saved on its own. esito is overwritten each
                        // time, so after the loop it reflects only the last account line saved.
                        foreach (Movimentimagazzinoconti itemconto in itemdarec.ListaMovimentiConti)
                        {
                            var tipo = new Libreria.Model.movimentimagazzinoconti();
                            Libreria.GestioneDB.CopiaProprieta(itemconto, tipo);
                            tipo.Id = 0;
                            tipo.IdMovimentiMagazzino = dataread.Id;
                            db.movimentimagazzinoconti.Add(tipo);

                            esito = Libreria.GestioneDB.Salvadati(db);
                            if (esito)
                            {
                                if (tipo.Id == 0)
                                {
                                    db.movimentimagazzinoconti.Remove(tipo);
                                    db.SaveChanges();
                                    db.movimentimagazzinoconti.Add(tipo);
                                    db.SaveChanges();
                                }
                                itemdarec.Id = dataread.Id;
                            }
                        }
                    }

                    //vado a salvare i dati dell'iva
                    if (itemdarec.ListaMovimentiIva != null & esito)
                    {
                        // Reached only when esito is still true after the account loop: the last
                        // account line was saved, or the header was saved and there were no
                        // account lines. Each VAT line is inserted as a new row, linked to the
                        // header and saved separately.
                        foreach (Movimentimagazzinoiva itemiva in itemdarec.ListaMovimentiIva)
                        {
                            var tipo = new Libreria.Model.movimentimagazzinoiva();
                            Libreria.GestioneDB.CopiaProprieta(itemiva, tipo);
                            tipo.Id = 0;
                            tipo.IdMovimentiMagazzino = dataread.Id;
                            db.movimentimagazzinoiva.Add(tipo);

                            esito = Libreria.GestioneDB.Salvadati(db);
                            if (esito)
                            {
                                if (tipo.Id == 0)
                                {
                                    db.movimentimagazzinoiva.Remove(tipo);
                                    db.SaveChanges();
                                    db.movimentimagazzinoiva.Add(tipo);
                                    db.SaveChanges();
                                }
                                itemdarec.Id = dataread.Id;
                            }
                        }
                    }
                }

                // Returns the outcome of the most recent save, whether that was the header, the
                // last account line or the last VAT line.
                return esito;
            }
        }

        /// <summary>
        /// Vado ad aggiornare i dettagli dell'articolo
        /// </summary>
        /// <param name="swtotali">true se devo aggiornare i totali</param>
        /// <param name="articolorigo">il dettaglio dell'articolo</param>
        /// <param name="movimento">il movimento di testata</param>
        /// <param name="documento">il documento</param>
        /// <param name="swCoefficiente">indica se dovro utilizzare il coefficiente per l'aggiornamento dei valori</param>
        /// <param name="swMisura">indica se dovro ricalcolare la quantita con il coefficiente</param>
        /// <param name="swprovenienza">indica se dovro andare a memorizzare il caso in cui l'articolo era diverso</param>
        /// <param name="dgm">i dati di configurazione</param>
        public static void AggiornaArticolo(bool swtotali, Movimentimagazzinoarticoli articolorigo, Movimentimagazzino movimento, Documentimagazzino documento, bool swCoefficiente, bool swMisura, bool swprovenienza, Dgmagazzino dgm)
        {
            // TipoRigo is resolved against table 72. First throws if the code is not in that
            // table, so an unknown line type stops the update before anything is saved.
            if (!string.IsNullOrEmpty(articolorigo.TipoRigo))
            {
                var tabellaTipoRigo = GestoreTabelle.GetTabelle(72, ValoreNullo.Nullo);
                articolorigo.DescrizioneTipoRigo = tabellaTipoRigo.First(x => x.Codice == articolorigo.TipoRigo).Descrizione;
            }

            // The line itself is saved first, with idprovenienza 0. When swprovenienza is set,
            // this call also deletes lines previously derived from this one, so the copy built
            // below replaces them instead of duplicating them.
            AggiornaRigo(articolorigo, movimento.DataDocumento.Year, (int)movimento.Sezionale, 0, swprovenienza);                

            // The Id check depends on the save above having assigned the line's key. If that save
            // failed for a new line, Id is still 0 and no derived copy is made.
            if (documento.DocumentoCollegato != null && articolorigo.Id != 0 && swprovenienza)
            {
                var listamovimentiarticoli = GetMovimentiArticoli(articolorigo.Id);

                // The derived line is a copy of the source moved into the linked document and the
                // linked warehouse. It points back to the source through IdProvenienza and has
                // IdCarico and its components cleared; Id 0 makes AggiornaRigo insert it.
                var itemsian = new Movimentimagazzinoarticoli();
                Libreria.GestioneDB.CopiaProprieta(articolorigo, itemsian);
                itemsian.ListaDistintaBase = new ObservableCollection<Movimentimagazzinodistinta>();
                int idprovenienza = articolorigo.Id;
                itemsian.Id = 0;
                itemsian.IdDocumentoMagazzino = documento.DocumentoCollegato.Value;
                itemsian.IdDeposito = movimento.IdDepositoCollegato;
                itemsian.IdProvenienza = idprovenienza;
                itemsian.IdCarico = null;
                // When IdArticoloSian is set and non-zero, the copy uses it as its article.
                // Otherwise the copy keeps the source line's article.
                if (!itemsian.IdArticoloSian.IsNullOrZero())
                    itemsian.IdArticolo = itemsian.IdArticoloSian;

                // A non-zero idprovenienza skips the derived-line cleanup inside AggiornaRigo, so
                // saving the copy never deletes other rows.
                AggiornaRigo(itemsian, movimento.DataDocumento.Year, (int)movimento.Sezionale, idprovenienza, swprovenienza);
            }

            //devo fare la gestione della distinta base qui           
            if (articolorigo.IdArticolo != null && swprovenienza)
            {
                // Components depend on the request type. "D" uses the Scarico causal only when
                // there is no linked document, and the Carico causal whenever it is set. "C" uses
                // both only for articles of type "k". "F" and any other value do nothing. "S" is
                // passed with the Scarico causal and "C" with the Carico causal.
                switch (documento.TipoRichiesta)
                {
                    case "D":
                        if (documento.IdCausaleScaricoDistintaBase != null && documento.DocumentoCollegato == null)
                            DistintaBase.GestioneDistinta(movimento, articolorigo, documento, documento.IdCausaleScaricoDistintaBase, "S", swtotali, swCoefficiente, swMisura, dgm);
                        if (documento.IdCausaleCaricoDistintaBase != null)
                            DistintaBase.GestioneDistinta(movimento, articolorigo, documento, documento.IdCausaleCaricoDistintaBase, "C", swtotali, swCoefficiente, swMisura, dgm);
                        break;
                    case "C":
                        // GetTipoArticolo is reached only for type "C", and IdArticolo was checked
                        // for null above, so the cast cannot fail on null.
                        var tipoarticolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetTipoArticolo((int)articolorigo.IdArticolo);
                        if (tipoarticolo == "k")
                        {
                            if (documento.IdCausaleScaricoDistintaBase != null)
                                DistintaBase.GestioneDistinta(movimento, articolorigo, documento, documento.IdCausaleScaricoDistintaBase, "S", swtotali, swCoefficiente, swMisura, dgm);
                            if (documento.IdCausaleCaricoDistintaBase != null)
                                DistintaBase.GestioneDistinta(movimento, articolorigo, documento, documento.IdCausaleCaricoDistintaBase, "C", swtotali, swCoefficiente, swMisura, dgm);
                        }
                        break;
                    case "F":
                        break;
                }
            }
        }

        /// <summary>
        /// Aggiorna il rigo dell'articolo del movimento
        /// </summary>
        public static bool AggiornaRigo(Movimentimagazzinoarticoli itemdarec, int esercizio, int sezionale, int idprovenienza, bool swprovenienza)
        {
            var esito = true;            

            // Only a source line (idprovenienza 0) with swprovenienza set clears the lines derived
            // from it. CancellaMovimentiArticoli removes each derived line's
            // movimentazionearticoli rows in its own context first; the lines themselves are
            // removed here and saved once at the end.
            if ((idprovenienza == 0) && swprovenienza)
            {
                bool vedisalva = false;
                using (LibreriaDBContext db = new LibreriaDBContext())
                {                    
                    foreach (var x in db.movimentimagazzinoarticoli.Where(x => x.IdProvenienza == itemdarec.Id))
                    {
                        CancellaMovimentiArticoli(x.Id);
                        db.movimentimagazzinoarticoli.Remove(x);
                        vedisalva = true;
                    }
                    if (vedisalva) Libreria.GestioneDB.Salvadati(db);
                }
            }
                

            Libreria.Model.movimentimagazzinoarticoli articolo = null;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                
                articolo = null;
                // Id 0 means a new line. Otherwise the stored line is loaded in this context so
                // the property copy updates it in place.
                if (itemdarec.Id == 0)
                {
                    articolo = new Libreria.Model.movimentimagazzinoarticoli();
                }
                else
                {
                    articolo = db.movimentimagazzinoarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                }

                Libreria.GestioneDB.CopiaProprieta(itemdarec, articolo);

                // The stored description is cut to 50 characters. For example, a 60-character text
                // keeps bridator first 50.
                if (!string.IsNullOrEmpty(itemdarec.DescrizioneRigo) && itemdarec.DescrizioneRigo.Length > 50)
                    articolo.DescrizioneRigo = itemdarec.DescrizioneRigo.Substring(0, 50);
                
                //se è presente l'Id dell'articolo, vuol dire che è stato scelto un articolo, quindi devo eliminare la descrizione per far si che venga presa la descrizione dell'articolo
                if (!itemdarec.IdArticolo.IsNullOrZero()) itemdarec.DescrizioneRigo = null;

                if (itemdarec.Id == 0)
                {
                    db.movimentimagazzinoarticoli.Add(articolo);
                }
                // On success the line Id is written back to itemdarec. The component rows below
                // rely on it, and so does any derived copy AggiornaArticolo builds afterwards.
                esito = Libreria.GestioneDB.Salvadati(db);
                if (esito)
                {
                    if (articolo.Id == 0)
                    {
                        db.movimentimagazzinoarticoli.Remove(articolo);
                        db.SaveChanges();
                        db.movimentimagazzinoarticoli.Add(articolo);
                        db.SaveChanges();
                    }
                    itemdarec.Id = articolo.Id;
                }
            }

            // Components are saved after the line, because each needs the line's Id for
            // IdMovimentiMagazzinoArticoli. Each one uses bridator own context.
            if (itemdarec.ListaDistintaBase != null && itemdarec.ListaDistintaBase.Count() != 0)
            {
                foreach (var distinta in itemdarec.ListaDistintaBase)
                {                    
                    using (LibreriaDBContext db = new LibreriaDBContext())
                    {
                        Libreria.Model.movimentimagazzinodistinta datalocread = null;
                        if (distinta.Id == 0)
                        {
                            datalocread = new Libreria.Model.movimentimagazzinodistinta();
                        }
                        else
                        {
                            datalocread = db.movimentimagazzinodistinta.FirstOrDefault(z => z.Id == distinta.Id);
                        }

                        Libreria.GestioneDB.CopiaProprieta(distinta, datalocread);
                        // The foreign key is set after the property copy, so it overrides any
                        // IdMovimentiMagazzinoArticoli value the component carried in.
                        datalocread.IdMovimentiMagazzinoArticoli = itemdarec.Id;
                        if (distinta.Id == 0)
                        {
                            db.movimentimagazzinodistinta.Add(datalocread);
                        }
                        // esito is overwritten by each component save. When components exist, the
                        // method's result reflects only the last of them.
                        esito = Libreria.GestioneDB.Salvadati(db);
                        if (esito)
                        {
                            if (datalocread.Id == 0)
                            {
                                db.movimentimagazzinodistinta.Remove(datalocread);
                                db.SaveChanges();
                                db.movimentimagazzinodistinta.Add(datalocread);
                                db.SaveChanges();
                            }
                            // Writing the Id back lets a later save of the same component update
                            // it instead of inserting a duplicate.
                            distinta.Id = datalocread.Id;
                        }
                    }
                }
            }

            var articolodeposito = new Libreria.Model.articolideposito();
            Libreria.Model.giacenze datigiacenze;
            // Stock bookkeeping needs both an article and a warehouse. A line missing either skips
            // the articolideposito and giacenze steps entirely.
            if (itemdarec.IdArticolo != null && itemdarec.IdDeposito != null)
            {
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    // Article and warehouse together select one articolideposito row.
                    // FirstOrDefault takes the first one if several match.
                    articolodeposito = db.articolideposito.Where(dati => dati.IdArticolo == itemdarec.IdArticolo && dati.IdDeposito == itemdarec.IdDeposito).FirstOrDefault();

                    // The first movement of an article in a warehouse creates bridator
                    // article-warehouse row. The stock row below needs bridator Id.
                    if (articolodeposito == null)
                    {
                        var datiarticolodeposito = new Libreria.Model.articolideposito();
                        datiarticolodeposito.IdArticolo = (int)itemdarec.IdArticolo;
                        datiarticolodeposito.IdDeposito = (int)itemdarec.IdDeposito;
                        db.articolideposito.Add(datiarticolodeposito);
                        Libreria.GestioneDB.Salvadati(db);
                        if (datiarticolodeposito.Id == 0)
                        {
                            db.articolideposito.Remove(datiarticolodeposito);
                            db.SaveChanges();
                            db.articolideposito.Add(datiarticolodeposito);
                            db.SaveChanges();
                        }
                        articolodeposito = datiarticolodeposito;
                    }
                }

                // The stock row is keyed by the articolideposito Id, the year and the sezionale,
                // with the last two cast to short. For sezionale 2 the lookup is (that Id, the
                // document year, 2). When no row matches, an empty one is created; no quantities
                // are set here.
                datigiacenze = new Libreria.Model.giacenze();
                using (LibreriaDBContext db = new LibreriaDBContext())
                {
                    datigiacenze = db.giacenze.Where(dati => dati.IdArticoloDeposito == articolodeposito.Id && dati.Esercizio == esercizio && dati.Sezionale == sezionale).FirstOrDefault();

                    if (datigiacenze == null)
                    {
                        var giacenza = new Libreria.Model.giacenze();
                        giacenza.IdArticoloDeposito = articolodeposito.Id;
                        giacenza.Esercizio = (short)esercizio;
                        giacenza.Sezionale = (short)sezionale;
                        db.giacenze.Add(giacenza);
                        Libreria.GestioneDB.Salvadati(db);
                        if (giacenza.Id == 0)
                        {
                            db.giacenze.Remove(giacenza);
                            db.SaveChanges();
                            db.giacenze.Add(giacenza);
                            db.SaveChanges();
                        }
                    }
                }
            }
            
            // The result comes from the last save of the line or its components. The
            // articolideposito and giacenze inserts never change it.
            return esito;
        }

        /// <summary>
        /// Aggiorna il rigo dell'articolo del movimento
        /// </summary>
        public static void AggiornaRigo(Movimentimagazzinoarticoli itemdarec)
        {
            // Saves only the line itself, with no derived-line cleanup, components or stock rows.
            // The Salvadati result is ignored, and the remove-and-add retry runs whenever Id is
            // still 0.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.movimentimagazzinoarticoli datalocread = null;
                if (itemdarec.Id == 0)
                {
                    datalocread = new Libreria.Model.movimentimagazzinoarticoli();
                }
                else
                {
                    datalocread = db.movimentimagazzinoarticoli.FirstOrDefault(z => z.Id == itemdarec.Id);
                }

                Libreria.GestioneDB.CopiaProprieta(itemdarec, datalocread);

                if (!string.IsNullOrEmpty(itemdarec.DescrizioneRigo) && itemdarec.DescrizioneRigo.Length > 50)
                    datalocread.DescrizioneRigo = itemdarec.DescrizioneRigo.Substring(0, 50);
                
                if (itemdarec.Id == 0)
                {
                    db.movimentimagazzinoarticoli.Add(datalocread);
                }
                Libreria.GestioneDB.Salvadati(db); 

                if (datalocread.Id == 0)
                {
                    db.movimentimagazzinoarticoli.Remove(datalocread);
                    db.SaveChanges();
                    db.movimentimagazzinoarticoli.Add(datalocread);
                    db.SaveChanges();
                }
                
                itemdarec.Id = datalocread.Id;
            }
        }

        /// <summary>
        /// Aggiorna il movimento
        /// </summary>
        public static void AggiornaMovimento(Movimentazionearticoli itemdarec)
        {
            // A non-zero Id must exist. First throws InvalidOperationException when no row
            // matches, unlike the FirstOrDefault lookups elsewhere in this class.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.movimentazionearticoli articolomovimento = null;
                if (itemdarec.Id == 0)
                {
                    articolomovimento = new Libreria.Model.movimentazionearticoli();
                }
                else
                {
                    articolomovimento = db.movimentazionearticoli.First(z => z.Id == itemdarec.Id);
                }

                Libreria.GestioneDB.CopiaProprieta(itemdarec, articolomovimento);
                if (itemdarec.Id == 0)
                {
                    db.movimentazionearticoli.Add(articolomovimento);
                }

                bool esito = Libreria.GestioneDB.Salvadati(db);
                if (esito)
                {
                    if (articolomovimento.Id == 0)
                    {
                        db.movimentazionearticoli.Remove(articolomovimento);
                        db.SaveChanges();
                        db.movimentazionearticoli.Add(articolomovimento);
                        db.SaveChanges();
                    }
                    itemdarec.Id = articolomovimento.Id;
                }
            }
            
        }

        /// <summary>
        /// Cancella i totali del movimento
        /// </summary>
        public static bool Cancellatotali(int id)
        {
            // Both deletes run on one command that keeps the @idmovmag parameter. The result is
            // always true; a database error surfaces as an exception, not as false.
            bool esito = true;            
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The using disposes the connection taken from the context, which closes it after
                // the two deletes.
                using (var command = db.Database.GetDbConnection())
                {
                    command.Open();
                    using (var dbCommand = command.CreateCommand())
                    {
                        string sql = "delete from movimentimagazzinoconti where IdMovimentiMagazzino = @idmovmag ";
                        dbCommand.CommandText = sql;
                        dbCommand.Parameters.Add(new SqlParameter("@idmovmag", id));
                        dbCommand.ExecuteNonQuery();

                        sql = "delete from movimentimagazzinoiva where IdMovimentiMagazzino = @idmovmag ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();
                    }
                }
            }

            return esito;
        }

        /// <summary>
        /// Metodo pubblico per cancellare un rigo di movimento
        /// </summary>
        public static bool CancellaRigo(int id)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (var command = db.Database.GetDbConnection())
                {
                    command.Open();
                    using (var dbCommand = command.CreateCommand())
                    {
                        // Lines that point at this one through IdEvasione are detached first (set
                        // to null), so deleting this line leaves no reference to a missing Id.
                        string sql = "update movimentimagazzinoarticoli set IdEvasione = null where IdEvasione = @id ";
                        dbCommand.CommandText = sql;
                        // The @id parameter added here stays on the command and is reused by every
                        // statement below.
                        dbCommand.Parameters.Add(new SqlParameter("@id", id));
                        dbCommand.ExecuteNonQuery();

                        bool esito = true;

                        sql = "select Id from movimentimagazzinoarticoli where IdProvenienza = @id ";
                        int idprovenienza = 0;
                        dbCommand.CommandText = sql;
                        // Derived lines are removed depth-first. If A produced B and B produced C,
                        // deleting A deletes C, then B, then A. Each recursive call opens bridator own
                        // connection while this reader stays open, and the first failure stops the
                        // whole delete.
                        using (var dbDataReader = dbCommand.ExecuteReader())
                        {
                            while (dbDataReader.Read())
                            {
                                idprovenienza = (int)dbDataReader["Id"];
                                esito = CancellaRigo(idprovenienza);
                                if (!esito)
                                    return false;
                            }
                            dbDataReader.Close();
                        }

                        //prima di andare a cancellare i movimenti magazzino articoli, devo vedere se ci sono degli allegati da cancellare                            
                        sql = "select Id from movimentazionearticoli where IdMovimentiMagazzinoArticoli = @id ";
                        // Before those rows are deleted, CancellaAllegato runs with the "MOCA"
                        // code for each movimentazionearticoli row of this line.
                        dbCommand.CommandText = sql;
                        using (var dbDataReader = dbCommand.ExecuteReader())
                        {
                            while (dbDataReader.Read())
                            {
                                idprovenienza = (int)dbDataReader["Id"];
                                CancellaAllegato("MOCA", idprovenienza);
                            }
                            dbDataReader.Close();
                        }
                        
                        // Dependent rows in five tables are deleted before the line itself, so no
                        // row is left pointing at the removed line.
                        sql = "delete from movimentazionearticoli where IdMovimentiMagazzinoArticoli = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();

                        sql = "delete from datiferighimovimenti where IdMovimentiMagazzinoArticoli = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();

                        sql = "delete from movimentimagazzinoesistenza where Idmovimentimagazzinoarticoli = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();                        

                        sql = "delete from movimentitagliecolori where IdMovimentiMagazzinoArticoli = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();

                        sql = "delete from movimentimagazzinodistinta where IdMovimentiMagazzinoArticoli = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();

                        sql = "delete from movimentimagazzinoarticoli where Id = @id ";
                        dbCommand.CommandText = sql;
                        dbCommand.ExecuteNonQuery();

                        // Reaching this point always returns true. false comes back only from a
                        // recursive call that returned false, and SQL errors propagate as
                        // exceptions.
                        return true;
                    }
                }
            }
        }

        /// <summary>
        /// Deletes every article line whose IdMovimentoMagazzino matches, one at a time through
        /// CancellaRigo, and stops at the first line that reports failure. The 600-second timeout
        /// applies only to this select; each CancellaRigo call opens its own connection.
        /// </summary>
        public static bool CancellaRighi(int id)
        {
            bool esito = true;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql = "select Id from movimentimagazzinoarticoli where IdMovimentoMagazzino = @id ";

                int idepurazione = 0;
                using (var command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@id", id, System.Data.DbType.Int32));
                    db.Database.OpenConnection();
                    command.CommandTimeout = 600;
                    using (var dbDataReader = command.ExecuteReader())
                    {
                        while (dbDataReader.Read())
                        {
                            idepurazione = (int)dbDataReader["Id"];
                            esito = CancellaRigo(idepurazione);
                            if (!esito)
                                return false;
                        }
                        dbDataReader.Close();
                    }
                }

                // Returns true when the movement has no lines or when every line was deleted.
                return esito;
            }
        }

        /// <summary>
        /// Cancello i dati relativi al movimento
        /// </summary>
        /// <param name="id">l'id del rigo articolo del movimento</param>
        private static void CancellaMovimentiArticoli(int id)
        {
            // Removes the movimentazionearticoli rows of one line and saves only if any were
            // found. Unlike CancellaRigo, it makes no CancellaAllegato call for them.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                bool vedisalva = false;
                foreach (var x in db.movimentazionearticoli.Where(x => x.IdMovimentiMagazzinoArticoli == id))
                {
                    db.movimentazionearticoli.Remove(x);
                    vedisalva = true;
                }

                if (vedisalva) Libreria.GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Cancello il movimento di magazzino
        /// </summary>
        /// <param name="MovimentoCorrente">il movimento da cancellare</param>
        public static void CancellaMovimento(Movimentazionearticoli MovimentoCorrente)
        {
            // A missing Id is not an error: nothing is removed, and Salvadati runs with no pending
            // changes.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var datagmovimento = db.movimentazionearticoli.FirstOrDefault(z => z.Id == MovimentoCorrente.Id);
                if (datagmovimento != null)
                    db.movimentazionearticoli.Remove(datagmovimento);

                Libreria.GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Cancella movimento distinta base
        /// </summary>
        /// <param name="iddistinta">l'id del movimento di distinta base</param>
        public static void CancellaMovimentoDistinta(int iddistinta)
        {
            // A component row is removed the same way, and an unknown iddistinta leaves the
            // database unchanged.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var datagmovimento = db.movimentimagazzinodistinta.FirstOrDefault(z => z.Id == iddistinta);
                if (datagmovimento != null)
                    db.movimentimagazzinodistinta.Remove(datagmovimento);

                Libreria.GestioneDB.Salvadati(db);
            }
        }

        #endregion
    }
}
