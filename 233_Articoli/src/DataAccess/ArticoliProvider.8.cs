/*
 * Reads and writes article-related data: agent commission rows, spare and consumable part links,
 * attachments, modules, net price lists with their tiers, plus the last movement year and
 * end-of-use date of articles. Each method creates and disposes its own LibreriaDBContext
 * (LibreriaSystemContext for modules), so no tracked entity outlives a call and calls can run in
 * any order. Reads use either LINQ projections or raw SQL run on the context's connection,
 * skipping DBNull columns instead of assigning them. Writes copy a model object onto an entity
 * with GestioneDB.CopiaProprieta, save through GestioneDB.Salvadati or SaveChanges, and copy the
 * generated Id back onto the caller's object. Price list insertion builds a four-level chain of
 * list, period, article row and tier, saving each level before the next needs its Id.
 */
using Articoli.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using LibreriaModelStampe;
using LibreriaStampe;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using Agentiprovvigioni = Articoli.Model.Agentiprovvigioni;
using Agenti = Articoli.Model.Agenti;
using Varie = Libreria.Varie;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Returns one Agenti per row of the agenti table with only Id filled; all other properties
        /// keep their defaults, and an empty table gives an empty collection.
        /// </summary>
        public ObservableCollection<Agenti> GetAgenti()
        {
            ObservableCollection<Agenti> Dati = new();

            Dati.Clear();
            using (LibreriaDBContext dbcontex = new())
            {
                var query = from Tagenti in dbcontex.agenti

                            select new
                            {
                                Tagenti.Id,
                            };

                // Enumerating the query runs it while the context is still open, so the whole
                // collection is filled before the context is disposed.
                foreach (var item in query)
                {
                    Agenti Num = new();
                    Num.Id = item.Id;
                    Dati.Add(Num);
                }
            }
            return Dati;
        }

        /// <summary>
        /// Always inserts a new agentiprovvigioni row copied from itemdarec and never updates an
        /// existing one; the return value is the result of Salvadati.
        /// </summary>
        public bool AggiornaProvvigione(Agentiprovvigioni itemdarec)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                Libreria.Model.agentiprovvigioni agpr = new();
                GestioneDB.CopiaProprieta(itemdarec, agpr);
                dbcontex.agentiprovvigioni.Add(agpr);

                bool risp = GestioneDB.Salvadati(dbcontex);
                if (risp == true)
                {
                    // When the saved entity still shows Id 0, it is deleted and inserted again
                    // through two direct SaveChanges calls, so the Id read below comes from the
                    // second insert.
                    if (agpr.Id == 0)
                    {
                        dbcontex.agentiprovvigioni.Remove(agpr);
                        dbcontex.SaveChanges();
                        dbcontex.agentiprovvigioni.Add(agpr);
                        dbcontex.SaveChanges();
                    }

                    // The Id goes back to the caller only when Salvadati reports success; on
                    // failure itemdarec keeps the Id it came in with.
                    itemdarec.Id = agpr.Id;
                }
                return risp;
            }
        }

        /// <summary>
        /// For each article, sets UltimoMovimento to the latest document year among warehouse
        /// movement lines of the current company; this runs one query per article.
        /// </summary>
        internal void UltimoMovimento(ObservableCollection<ArticoliGiacenze> listaarticoli)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                foreach (ArticoliGiacenze articolo in listaarticoli)
                {
                    // Only the year is projected, and sorting happens in memory after ToList. For
                    // example, lines dated in two different years give two entries, and the larger
                    // year is kept.
                    var result = dbcontex.movimentimagazzinoarticoli.Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente && movmag.IdArticolo == articolo.Id).Select(movmag => new
                    {
                        AnnoDocumento = movmag.movimentimagazzino.DataDocumento.Year
                    }).ToList();

                    // An article with no matching lines keeps whatever UltimoMovimento it already
                    // had.
                    if (result != null && result.Count() != 0)
                        articolo.UltimoMovimento = result.OrderByDescending(o => o.AnnoDocumento).First().AnnoDocumento;
                }
            }
        }

        /// <summary>
        /// Sets the same DataFineUtilizzo on every listed article and writes all changes with a
        /// single SaveChanges at the end.
        /// </summary>
        internal void AggiornaFineUtilizzo(ObservableCollection<ArticoliStampa> stampaarticoli, DateTime DataFineUtilizzo)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                foreach (ArticoliStampa articolo in stampaarticoli)
                {
                    // First throws InvalidOperationException for an Id that is not in the table;
                    // since SaveChanges has not run yet, no article in the list is updated in that
                    // case.
                    var risp = dbcontex.articoli.First(x => x.Id == articolo.Id);
                    risp.DataFineUtilizzo = DataFineUtilizzo;
                }

                dbcontex.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the spare and consumable links of one article, each with the code and
        /// description of the sellable and non-sellable articles it points to.
        /// </summary>
        internal ObservableCollection<Articoliricambiconsumabili> LeggiRicambi(int idarticolo)
        {
            ObservableCollection<Articoliricambiconsumabili> Lista = new();

            string Query = string.Empty;
            Query += "select articoliricambiconsumabili.Id, IdArticolo, IdArticoloVendibile, IdArticoloNonVendibile, ";
            Query += "       articolosi.Codice as codicesi, articolosi.Descrizione as descrizionesi, articolono.Codice as codiceno, articolono.Descrizione as descrizioneno ";
            Query += "from articoliricambiconsumabili ";
            Query += "left outer join articoli as articolosi on articolosi.Id = articoliricambiconsumabili.IdArticoloVendibile ";
            Query += "left outer join articoli as articolono on articolono.Id = articoliricambiconsumabili.IdArticoloNonVendibile ";
            Query += "where IdArticolo = @idarticolo";

            using (LibreriaDBContext dbcontex = new())
            {
                // The command is built on the context's own DbConnection, so the raw SQL runs
                // against the same database as the EF queries.
                using (DbCommand cmd = dbcontex.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = Query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    // The connection has to be opened before ExecuteReader; the context is
                    // responsible for it and it is released when the context is disposed.
                    dbcontex.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Articoliricambiconsumabili item = new();
                            // Id and IdArticolo are cast with no DBNull check, so they must never
                            // be null in this table, or the cast throws InvalidCastException.
                            item.Id = (int)reader["Id"];
                            item.IdArticolo = (int)reader["IdArticolo"];
                            // The join columns come from left outer joins, so a missing sellable
                            // or non-sellable article leaves bridator Id, code and description unset
                            // instead of failing.
                            if (reader["IdArticoloVendibile"] != DBNull.Value) item.IdArticoloVendibile = (int)reader["IdArticoloVendibile"];
                            if (reader["codicesi"] != DBNull.Value) item.CodiceSi = (string)reader["codicesi"];
                            if (reader["IdArticoloNonVendibile"] != DBNull.Value) item.IdArticoloNonVendibile = (int)reader["IdArticoloNonVendibile"];
                            if (reader["codiceno"] != DBNull.Value) item.CodiceNo = (string)reader["codiceno"];
                            if (reader["descrizionesi"] != DBNull.Value) item.DescrizioneSI = (string)reader["descrizionesi"];
                            if (reader["descrizioneno"] != DBNull.Value) item.DescrizioneNO = (string)reader["descrizioneno"];
                            Lista.Add(item);
                        }
                        reader.Close();
                    }
                }
            }

            return Lista;
        }

        /// <summary>
        /// Inserts a new link when itemdarec.Id is 0; otherwise loads the row with that Id and
        /// overwrites it with the caller's values.
        /// </summary>
        internal bool AggiornaRicambi(Articoliricambiconsumabili itemdarec)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                Libreria.Model.articoliricambiconsumabili articoliricambiconsumabili = null;

                if (itemdarec.Id == 0)                
                    articoliricambiconsumabili = new Libreria.Model.articoliricambiconsumabili();
                else
                    articoliricambiconsumabili = dbcontex.articoliricambiconsumabili.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, articoliricambiconsumabili);

                // Only a new entity is added; a loaded one is already tracked, so the changes made
                // by CopiaProprieta are picked up by the save.
                if (itemdarec.Id == 0)
                    dbcontex.articoliricambiconsumabili.Add(articoliricambiconsumabili);

                // Unlike AggiornaProvvigione, the Id-zero reinsert and the Id write-back below run
                // whether or not Salvadati succeeded.
                bool risp = GestioneDB.Salvadati(dbcontex);
                if (articoliricambiconsumabili.Id == 0)
                {
                    dbcontex.articoliricambiconsumabili.Remove(articoliricambiconsumabili);
                    dbcontex.SaveChanges();
                    dbcontex.articoliricambiconsumabili.Add(articoliricambiconsumabili);
                    dbcontex.SaveChanges();
                }
                itemdarec.Id = articoliricambiconsumabili.Id;

                return risp;
            }
        }

        /// <summary>
        /// Deletes the link whose Id matches itemdacanc; no other field of the object is used.
        /// </summary>
        internal bool CancellaRicambi(Articoliricambiconsumabili itemdacanc)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                // A record that is not found is not an error. Salvadati still runs with nothing
                // pending, and bridator result is returned.
                var articoliricambiconsumabili = dbcontex.articoliricambiconsumabili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (articoliricambiconsumabili != null)
                    dbcontex.articoliricambiconsumabili.Remove(articoliricambiconsumabili);

                return GestioneDB.Salvadati(dbcontex);
            }
        }

        /// <summary>
        /// Works as an upsert keyed by Provenienza plus IdProvenienza, so each source record has at
        /// most one attachment row; the save result is not returned to the caller.
        /// </summary>
        internal void AggiornaAllegato(Articoli.Model.Documentiallegati itemdarec)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                Libreria.Model.documentiallegati documentiallegati = dbcontex.documentiallegati.FirstOrDefault(x => x.Provenienza == itemdarec.Provenienza && x.IdProvenienza == itemdarec.IdProvenienza);
                if (documentiallegati == null)
                {
                    documentiallegati = new Libreria.Model.documentiallegati();
                    dbcontex.documentiallegati.Add(documentiallegati);
                }
                else
                    itemdarec.Id = documentiallegati.Id;

                GestioneDB.CopiaProprieta(itemdarec, documentiallegati);
                bool risp = GestioneDB.Salvadati(dbcontex);
                // For a new row this reads the Id generated by the save; for an existing row it
                // repeats the key set above.
                itemdarec.Id = documentiallegati.Id;

            }
        }

        /// <summary>
        /// Lists the modules from the system context, a separate database context from
        /// LibreriaDBContext, converting each Id to int for Tabelle.
        /// </summary>
        internal ObservableCollection<Tabelle> LeggiModuli()
        {
            ObservableCollection<Tabelle> Lista = new();

            using (var dbcontext = new LibreriaSystemContext())
            {
                foreach (var item in dbcontext.moduli)
                    Lista.Add(new Tabelle { Id = (int)item.Id, Descrizione = item.Descrizione });
            }

            return Lista;
        }

        /// <summary>
        /// Adds a price for one article to a net price list, creating any missing level, and
        /// returns 1 only when a new tier is written.
        /// </summary>
        internal int InserisciListino(string descrizionelistino, string codicearticolo, decimal prezzoarticolo)
        {
            int rispo = 0;
            using (LibreriaDBContext dbcontex = new())
            {
                Libreria.Model.articoli articolo = dbcontex.articoli.FirstOrDefault(x => x.Codice == codicearticolo);
                // An unknown article code ends the call with 0 before anything is written.
                if (articolo == null) return rispo;

                prezzinetti pn = new();
                string codice = string.Empty;
                string nomelistino = string.Empty;
                // descrizionelistino must look like "code name", split at the first space. For
                // example, "L01 Retail" gives codice "L01" and nomelistino "Retail".
                int spazio = descrizionelistino.IndexOf(" ");
                // With no space, or with a space as the first character, nothing is looked up or
                // written and the method returns 0.
                if (spazio > 0)
                {
                    codice = descrizionelistino.Substring(0, spazio);
                    nomelistino = descrizionelistino.Substring(spazio + 1);

                    // The list is looked up by code only. A list that already exists keeps bridator own
                    // description, and the name passed in is ignored.
                    pn = dbcontex.prezzinetti.FirstOrDefault(x => x.CodiceListino == codice);
                    if (pn == null)
                    {
                        pn = new();
                        // Value throws InvalidOperationException when no current company is set,
                        // and this happens before the new list is saved.
                        pn.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;
                        pn.CodiceListino = codice;
                        pn.Descrizione = nomelistino;
                        dbcontex.prezzinetti.Add(pn);
                        // Each level is saved at once because the next level needs the generated
                        // Id of this row as bridator foreign key.
                        dbcontex.SaveChanges();
                    }

                    prezzinettiperiodi pnp = new();
                    // This takes the first period of the list, whatever bridator dates. A new period
                    // covers the current calendar year, for example 1 January to 31 December of
                    // this year.
                    pnp = dbcontex.prezzinettiperiodi.FirstOrDefault(x => x.IdPrezziNetti == pn.Id);
                    if (pnp == null)
                    {
                        pnp = new();
                        pnp.IdPrezziNetti = pn.Id;
                        pnp.DataInizioValidita = new DateTime(DateTime.Now.Year, 1, 1);
                        pnp.DataFineValidita = new DateTime(DateTime.Now.Year, 12, 31);
                        dbcontex.prezzinettiperiodi.Add(pnp);
                        dbcontex.SaveChanges();
                    }

                    prezzinettiarticoli pna = new();
                    // The article row is matched on both period and article, so an article already
                    // in this period reuses its row.
                    pna = dbcontex.prezzinettiarticoli.FirstOrDefault(x => x.IdPrezziNettiPeriodo == pnp.Id && x.IdArticolo == articolo.Id);
                    if (pna == null)
                    {
                        pna = new();
                        pna.IdPrezziNettiPeriodo = pnp.Id;
                        pna.IdArticolo = articolo.Id;
                        dbcontex.prezzinettiarticoli.Add(pna);
                        dbcontex.SaveChanges();
                    }

                    prezzinettiscaglioni ar = new();
                    // Returns 1 only when a new tier is created. If the article already has a tier
                    // in this period, bridator price is left unchanged and 0 is returned.
                    ar = dbcontex.prezzinettiscaglioni.FirstOrDefault(x => x.IdPrezziNettiArticoli == pna.Id);
                    if (ar == null)
                    {
                        ar = new();
                        ar.IdPrezziNettiArticoli = pna.Id;
                        ar.PrezzoScaglione = prezzoarticolo;
                        dbcontex.prezzinettiscaglioni.Add(ar);
                        dbcontex.SaveChanges();
                        return 1;
                    }
                }
            }

            // Reached when the description has no usable space or when the article already has a
            // tier in the period.
            return 0;
        }

        /// <summary>
        /// Returns one Listini per price tier of the article, joined to its article row, period and
        /// list; the inner joins drop any tier missing one of those levels.
        /// </summary>
        internal ObservableCollection<Listini> LeggiListini(int idarticolo)
        {
            ObservableCollection<Listini> Lista = new();

            string Query = string.Empty;
            Query += "select prezzinettiarticoli.IdArticolo, prezzinettiarticoli.IdUnitaMisura ,prezzinettiscaglioni.id as idscaglione, prezzinettiscaglioni.QuantitaScaglione, prezzinettiscaglioni.PrezzoScaglione, ";
            Query += "prezzinettiperiodi.DataInizioValidita, prezzinettiperiodi.DataFineValidita, ";
            Query += "prezzinetti.Id as IdListino, prezzinetti.CodiceListino, prezzinetti.Descrizione, prezzinetti.swPrezziIvati ";
            Query += "from prezzinettiscaglioni ";
            Query += "inner join prezzinettiarticoli on prezzinettiarticoli.id = prezzinettiscaglioni.IdPrezziNettiArticoli ";
            Query += "inner join prezzinettiperiodi on prezzinettiperiodi.Id = prezzinettiarticoli.IdPrezziNettiPeriodo ";
            Query += "inner join prezzinetti on prezzinetti.Id =prezzinettiperiodi.IdPrezziNetti ";
            Query += "where IdArticolo = @idarticolo ";

            using (LibreriaDBContext dbcontex = new())
            {
                using (DbCommand cmd = dbcontex.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = Query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    dbcontex.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            Listini item = new();
                            // IdArticolo comes from the argument rather than from the reader,
                            // since the where clause only returns rows for that article.
                            item.IdArticolo = idarticolo;
                            // idscaglione is always read and identifies the tier that
                            // AggiornaListino and CancellaListino later work on.
                            item.IdScaglione = (int)reader["idscaglione"];
                            if (reader["QuantitaScaglione"] != DBNull.Value) item.QuantitaScaglione = (decimal)reader["QuantitaScaglione"];
                            if (reader["PrezzoScaglione"] != DBNull.Value) item.PrezzoScaglione = (decimal)reader["PrezzoScaglione"];
                            if (reader["DataInizioValidita"] != DBNull.Value) item.DataInizioValidita = (DateTime)reader["DataInizioValidita"];
                            if (reader["DataFineValidita"] != DBNull.Value) item.DataFineValidita = (DateTime)reader["DataFineValidita"];
                            if (reader["IdListino"] != DBNull.Value) item.IdListino = (int)reader["IdListino"];
                            if (reader["CodiceListino"] != DBNull.Value) item.CodiceListino = (string)reader["CodiceListino"];
                            if (reader["Descrizione"] != DBNull.Value) item.Descrizione = (string)reader["Descrizione"];
                            if (reader["swPrezziIvati"] != DBNull.Value) item.swPrezziIvati = (bool)reader["swPrezziIvati"];
                            if (reader["IdUnitaMisura"] != DBNull.Value) item.IdUnitaMisura = (int)reader["IdUnitaMisura"];

                            Lista.Add(item);
                        }
                        reader.Close();
                    }
                }
            }

            return Lista;
        }

        internal ObservableCollection<ListiniCliente> LeggiListiniClienti(int idlistino)
        {
            ObservableCollection<ListiniCliente> Lista = new();

            string Query = string.Empty;
            Query += "select clifor.Codice as CodiceCliente, anagrafica.RagionprineVane, ";
            Query += "listinovendita.Codice as CodiceListino, listinovendita.Descrizione as DescrizioneListino ";
            Query += "from clifor ";
            Query += "inner join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
            Query += "inner join listinovendita on listinovendita.Id = clifor.IdListinoVendita ";
            Query += "where listinovendita.IdListinoBase = @idlistino or listinovendita.IdListinoAlternativo = @idlistino ";

            using (LibreriaDBContext dbcontex = new())
            {
                using (DbCommand cmd = dbcontex.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = Query;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idlistino", idlistino, DbType.Int32));
                    dbcontex.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            ListiniCliente item = new();
                            // These casts have no DBNull check, so a null code, name or
                            // description in any matched row throws InvalidCastException and the
                            // whole read fails.
                            item.CodiceCliente = (int)reader["CodiceCliente"];
                            item.RagionprineVane = (string)reader["RagionprineVane"];
                            item.CodiceListino = (string)reader["CodiceListino"];
                            item.DescrizioneListino = (string)reader["DescrizioneListino"];
                            Lista.Add(item);
                        }
                        reader.Close();
                    }
                }
            }

            return Lista;
        }

        /// <summary>
        /// Updates quantity and price of the tier found by IdScaglione, then the unit of measure of
        /// its article row; an unknown IdScaglione changes nothing.
        /// </summary>
        internal void AggiornaListino(Listini listino)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                prezzinettiscaglioni scaglione = dbcontex.prezzinettiscaglioni.FirstOrDefault(x => x.Id == listino.IdScaglione);
                if (scaglione != null)
                {
                    scaglione.QuantitaScaglione = listino.QuantitaScaglione;
                    scaglione.PrezzoScaglione = listino.PrezzoScaglione;
                    // The tier is saved on its own first, so its new values are kept even if the
                    // article row is then not found.
                    dbcontex.SaveChanges();

                    prezzinettiarticoli prezzinettiarticoli = dbcontex.prezzinettiarticoli.FirstOrDefault(x => x.Id == scaglione.IdPrezziNettiArticoli);
                    if (prezzinettiarticoli != null)
                    {
                        // The unit of measure sits on the article row, not on the tier, so it
                        // changes for every tier that shares that row.
                        prezzinettiarticoli.IdUnitaMisura = listino.IdUnitaMisura;
                        dbcontex.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Deletes only the tier; its article row, period and list remain even when no tier is left
        /// under them.
        /// </summary>
        internal void CancellaListino(Listini listino)
        {
            using (LibreriaDBContext dbcontex = new())
            {
                prezzinettiscaglioni scaglione = dbcontex.prezzinettiscaglioni.FirstOrDefault(x => x.Id == listino.IdScaglione);
                if (scaglione != null)
                {
                    dbcontex.Remove(scaglione);
                    dbcontex.SaveChanges();
                }
            }
        }
    }
}
