/*
 * Loads lookup lists and single records for the stock-movement screens from LibreriaDBContext and
 * maps each entity into the MovimentiMagazzino.Model type the screens bind to. Every method opens
 * its own short-lived context in a using block, reads the rows, maps them and returns a new
 * ObservableCollection or object. The provider keeps no state of its own, so its methods can be
 * called in any order; the only shared values read are InfoGlobali.IdAziendaCorrente and
 * RicercaComuneProvider.ListaComuni. Most list methods put a default-constructed entry at index 0
 * as an empty choice, and some then sort by Descrizione. GetDestinazioni runs hand-written
 * parameterised SQL, while the rest use LINQ over the context.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaMagazzino.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Hub;
using Libreria.Invii;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {
        #region Constructor

        /// <summary>
        /// The constructor does no work, because each method creates and disposes its own database
        /// context, so an instance can be created freely and reused.
        /// </summary>
        public MovimentiMagazzinoProvider()
        {
        }

        #endregion

        #region Methods

        /// <summary>
        /// Builds the account list in two passes: first every account row, then technicians are
        /// linked to accounts by email. The result starts with a blank Account, so three account
        /// rows give a collection of four, with the blank one at index 0.
        /// </summary>
        internal ObservableCollection<MovimentiMagazzino.Model.Account> GetaAccount()
        {
            ObservableCollection<MovimentiMagazzino.Model.Account> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Account>();
            // The blank Account is added before the context is opened and is not read from the
            // database; it is the empty choice in the list.
            MovimentiMagazzino.Model.Account account = new MovimentiMagazzino.Model.Account();
            listaResult.Add(account);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A new model object is created for each row, so every item in the list is a
                // distinct instance.
                foreach (Libreria.Model.account o in db.account)
                {
                    account = new MovimentiMagazzino.Model.Account();
                    Libreria.GestioneDB.CopiaProprieta(o, account);
                    listaResult.Add(account);
                }
                // This second pass runs after all accounts are loaded, so every technician can
                // find bridator account whatever the row order.
                foreach (Libreria.Model.tecnici o in db.tecnici)
                {
                    // Each technician's Anagrafica is loaded through GestioneAnagraficaProvider,
                    // one call per technician. Only the first account whose IndirizzoEmail equals
                    // that address gets IdTecnico, and a technician with no matching email changes
                    // nothing.
                    Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(o.IdAnagrafica);
                    var acc = listaResult.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                    if (acc != null) acc.IdTecnico = o.Id;
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Returns the anagraficadati770 data for the given IdAnagrafica. When no row matches, the
        /// result is a new, default Anagraficadati770 rather than null, so callers always get an
        /// object.
        /// </summary>
        internal Anagraficadati770 GetDati770(int id)
        {

            Anagraficadati770 anagraficadati770 = new Anagraficadati770();
            Libreria.Model.anagraficadati770 lib;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                lib = db.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == id);
                if (lib != null)
                    Libreria.GestioneDB.CopiaProprieta(lib, anagraficadati770);
            }
            return anagraficadati770;
        }

        /// <summary>
        /// Reads LogoVendite for the company with the given id. First is used, not FirstOrDefault,
        /// so an id with no company raises InvalidOperationException. Otherwise the initial empty
        /// string is replaced by whatever LogoVendite holds, null included.
        /// </summary>
        internal string GetLogoAzienda(int id)
        {
            string logo = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                logo = db.aziende.First(x => x.Id == id).LogoVendite;
            }
            return logo;
        }

        /// <summary>
        /// Lists the clifordestinazioni rows whose IdClifor equals id, each with name and legal
        /// address from its own anagrafica. The inner join drops destinations without a matching
        /// anagrafica. The left outer join to comuni keeps rows whose ComuneLegale has no town and
        /// leaves descrizionecomune NULL.
        /// </summary>
        internal ObservableCollection<MovimentiMagazzino.Model.Clifordestinazioni> GetDestinazioni(int id)
        {
            ObservableCollection<MovimentiMagazzino.Model.Clifordestinazioni> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Clifordestinazioni>();
            listaResult.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string sql = string.Format("select clifordestinazioni.Id, clifordestinazioni.IdClifor, clifordestinazioni.IdAnagrafica, clifordestinazioni.swNonAttiva, ");
                sql += "anagrafica.RagionprineVane, anagrafica.RicercaBreve, anagrafica.DescrizioneInterna, anagrafica.ComuneLegale, ";
                sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, ";
                // comuni is addressed by a three-part database.schema.table name, so it is read
                // from a different database on the same server as the context's connection.
                sql += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune ";
                sql += "from clifordestinazioni ";
                sql += "inner join anagrafica on anagrafica.Id = clifordestinazioni.IdAnagrafica ";
                sql += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
                sql += "where clifordestinazioni.IdClifor = @iddest";

                using (var command = db.Database.GetDbConnection().CreateCommand())
                {

                    command.CommandText = sql;
                    
                    // The id is sent as an Int32 parameter named @iddest, which matches the
                    // placeholder in the WHERE clause, instead of being written into the SQL text.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@iddest", id, DbType.Int32));

                    // The command comes from the raw connection, which EF does not open on bridator
                    // own. The context closes it again when it is disposed.
                    db.Database.OpenConnection();
                    // Rows are read one at a time. The reader is closed by its using block before
                    // the command and then the context are disposed.
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {

                            MovimentiMagazzino.Model.Clifordestinazioni clifordest = new MovimentiMagazzino.Model.Clifordestinazioni();

                            // IdClifor and IdAnagrafica cannot be NULL here, because they satisfy
                            // the WHERE equality and the inner join; Id is cast the same way.
                            // Every other column is checked for DBNull and keeps its default when
                            // NULL.
                            clifordest.Id = (int)result["Id"];
                            clifordest.IdClifor = (int)result["IdClifor"];
                            clifordest.IdAnagrafica = (int)result["IdAnagrafica"];
                            if (result["swNonAttiva"] != DBNull.Value) clifordest.swNonAttiva = (bool)result["swNonAttiva"];
                            clifordest.AnagraficaDestinazione = new Anagrafica();
                            if (result["RagionprineVane"] != DBNull.Value) clifordest.AnagraficaDestinazione.RagionprineVane = (string)result["RagionprineVane"];
                            if (result["RicercaBreve"] != DBNull.Value) clifordest.AnagraficaDestinazione.RicercaBreve = (string)result["RicercaBreve"];
                            if (result["DescrizioneInterna"] != DBNull.Value) clifordest.AnagraficaDestinazione.DescrizioneInterna = (string)result["DescrizioneInterna"];
                            if (result["ComuneLegale"] != DBNull.Value) clifordest.AnagraficaDestinazione.ComuneLegale = (string)result["ComuneLegale"];
                            if (result["descrizionecomune"] != DBNull.Value) clifordest.AnagraficaDestinazione.DescrizioneComuneLegale = (string)result["descrizionecomune"];
                            // TipologiaIndirizzoLegale is read as an int. A NULL leaves it at its
                            // default, and that default is then passed to IndirizzoComuneCompleto
                            // below.
                            if (result["TipologiaIndirizzoLegale"] != DBNull.Value) clifordest.AnagraficaDestinazione.TipologiaIndirizzoLegale = (int)result["TipologiaIndirizzoLegale"];
                            if (result["IndirizzoLegale"] != DBNull.Value) clifordest.AnagraficaDestinazione.IndirizzoLegale = (string)result["IndirizzoLegale"];
                            if (result["NumeroCivicoLegale"] != DBNull.Value) clifordest.AnagraficaDestinazione.NumeroCivicoLegale = (string)result["NumeroCivicoLegale"];
                            // The full legal address is built from the three values passed:
                            // address type, street and house number. The town description is kept
                            // separately in DescrizioneComuneLegale.
                            clifordest.AnagraficaDestinazione.IndirizzoLegaleCompleto = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(clifordest.AnagraficaDestinazione.TipologiaIndirizzoLegale,
                                                                                                                          clifordest.AnagraficaDestinazione.IndirizzoLegale,
                                                                                                                          clifordest.AnagraficaDestinazione.NumeroCivicoLegale);
                            // The values read into the nested Anagrafica are copied onto the
                            // destination itself, so the same data can be reached as flat
                            // properties or through AnagraficaDestinazione.
                            clifordest.RagionprineVane = clifordest.AnagraficaDestinazione.RagionprineVane;
                            clifordest.RicercaBreve = clifordest.AnagraficaDestinazione.RicercaBreve;
                            clifordest.DescrizioneInterna = clifordest.AnagraficaDestinazione.DescrizioneInterna;
                            clifordest.LocalitaLegale = clifordest.AnagraficaDestinazione.LocalitaLegale;
                            clifordest.IndirizzoDomicilio = clifordest.AnagraficaDestinazione.IndirizzoDomicilio;
                            clifordest.DescrizioneComuneLegale = clifordest.AnagraficaDestinazione.DescrizioneComuneLegale;
                            clifordest.IndirizzoLegaleCompleto = clifordest.AnagraficaDestinazione.IndirizzoLegaleCompleto;
                            // NonAttiva gets bridator text only for inactive rows and stays at bridator
                            // default otherwise.
                            if (clifordest.swNonAttiva == true) clifordest.NonAttiva = "Non Attiva";
                            listaResult.Add(clifordest);
                        }
                    }
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Returns the listinovendita rows of the current company with Id, Codice and Descrizione.
        /// Unlike most lists here, it has no blank first entry and is not sorted.
        /// </summary>
        internal ObservableCollection<MovimentiMagazzino.Model.Listinovendita> GetListiniVendita()
        {
            ObservableCollection<MovimentiMagazzino.Model.Listinovendita> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Listinovendita>();
            listaResult.Clear();
            MovimentiMagazzino.Model.Listinovendita listino;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The IdAzienda comparison is part of the query sent to the database, so rows of
                // other companies are never loaded into memory.
                foreach (Libreria.Model.listinovendita o in db.listinovendita.Where(x => (int)x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    listino = new MovimentiMagazzino.Model.Listinovendita();
                    listino.Id = o.Id;
                    listino.Codice = o.Codice;
                    listino.Descrizione = o.Descrizione;
                    listaResult.Add(listino);
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Loads one clifor with its anagrafica and fills the model through CopiaProprieta. It then
        /// adds the name, composed address, town data, PartitaIva and CodiceFiscale from the
        /// anagrafica. A clifor with this id must exist, because cf and cf.anagrafica are read
        /// without a null check.
        /// </summary>
        public MovimentiMagazzino.Model.Clifor GetClifor(int id)
        {
            MovimentiMagazzino.Model.Clifor clifor = new MovimentiMagazzino.Model.Clifor();
            Libreria.Model.clifor cf;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads the anagrafica navigation property in the same query, so the
                // anagrafica fields read below come with the lookup.
                cf = db.clifor.Include("anagrafica").FirstOrDefault(x => x.Id == id);
                Libreria.GestioneDB.CopiaProprieta(cf, clifor);
                clifor.RagionprineVane = cf.anagrafica.RagionprineVane;
                clifor.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(cf.anagrafica.TipologiaIndirizzoLegale, cf.anagrafica.IndirizzoLegale, cf.anagrafica.NumeroCivicoLegale);
                if (cf.anagrafica.ComuneLegale != null)
                {
                    // The town is looked up by CodiceCatastale in the in-memory
                    // RicercaComuneProvider.ListaComuni, not in the database. When ComuneLegale is
                    // null or has no match, Cap, Citta and Provincia keep their defaults.
                    GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == cf.anagrafica.ComuneLegale);
                    if(comune != null)
                    {
                        clifor.Cap = comune.Cap;
                        clifor.Citta = comune.Descrizione;
                        clifor.Provincia = comune.Provincia;
                    }
                }
                clifor.PartitaIva = cf.anagrafica.PartitaIva;
                clifor.CodiceFiscale = cf.anagrafica.CodiceFiscale;
                clifor.swRichiestaInformazioniPA = cf.swRichiestaInformazioniPA;
            }
            return clifor;
        }

        /// <summary>
        /// Returns all portospedizioni rows after a blank entry. No sort is applied, so the rows
        /// stay in the order the database returns them.
        /// </summary>
        internal ObservableCollection<MovimentiMagazzino.Model.Portospedizioni> GetPortoSpedizioni() 
        {
            ObservableCollection< MovimentiMagazzino.Model.Portospedizioni> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Portospedizioni>();
            listaResult.Clear();
            MovimentiMagazzino.Model.Portospedizioni p = new MovimentiMagazzino.Model.Portospedizioni();
            listaResult.Add(p);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.portospedizioni o in db.portospedizioni)
                {
                    p = new MovimentiMagazzino.Model.Portospedizioni();
                    p.Id = o.Id;
                    p.Codice = o.Codice;
                    p.Descrizione = o.Descrizione;
                    listaResult.Add(p);
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Returns the annotazioni rows of the given modulo, sorted by Descrizione and with no
        /// blank entry. Only Id, Descrizione and Note are mapped.
        /// </summary>
        internal ObservableCollection<MovimentiMagazzino.Model.Annotazioni> GetAnnotazioni(int modulo, string tipo)
        {
            ObservableCollection<MovimentiMagazzino.Model.Annotazioni> lista = new ObservableCollection<MovimentiMagazzino.Model.Annotazioni>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.annotazioni o in db.annotazioni.Where(x => x.Modulo == modulo))
                {
                    MovimentiMagazzino.Model.Annotazioni ann = new MovimentiMagazzino.Model.Annotazioni();
                    ann.Id = o.Id;
                    ann.Descrizione = o.Descrizione;
                    ann.Note = o.Note;
                    lista.Add(ann);
                }
                // Sorting happens in memory on the mapped list. Enumerable.OrderBy is stable, so
                // notes with the same Descrizione keep the order the database returned them in.
                ObservableCollection<MovimentiMagazzino.Model.Annotazioni> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Annotazioni>(lista.OrderBy(o => o.Descrizione));
                return listaResult;
            }
        }

        /// <summary>
        /// Returns every causalitrasporto row, mapped to Id and Descrizione, together with a blank
        /// entry, sorted by Descrizione.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Causalitrasporto> GetCausaliTrasporto()
        {
            ObservableCollection<MovimentiMagazzino.Model.Causalitrasporto> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Causalitrasporto>();
            MovimentiMagazzino.Model.Causalitrasporto ct = new MovimentiMagazzino.Model.Causalitrasporto();
            listaResult.Add(ct);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.causalitrasporto o in db.causalitrasporto)
                {
                    ct = new MovimentiMagazzino.Model.Causalitrasporto();
                    ct.Id = o.Id;
                    ct.Descrizione = o.Descrizione;
                    listaResult.Add(ct);
                }
            }
            // The list is sorted after the blank entry has been added. Null strings sort first
            // under the default comparer, so the blank entry stays at the top as long as bridator
            // Descrizione is null.
            ObservableCollection<MovimentiMagazzino.Model.Causalitrasporto> lr = new ObservableCollection<MovimentiMagazzino.Model.Causalitrasporto>(listaResult.OrderBy(o => o.Descrizione));
            return lr;
        }

        /// <summary>
        /// Returns the vettori rows after a blank entry, each paired with the RagionprineVane of
        /// its anagrafica. The rows are not sorted.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Vettori> GetVettori()
        {


            ObservableCollection<MovimentiMagazzino.Model.Vettori> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Vettori>();
            //Per evitare di avere un modello in libreriamagazzino con un campo in piu (IdAzienda) questo modello viene riempito con una classe generica
            MovimentiMagazzino.Model.Vettori vettore = new MovimentiMagazzino.Model.Vettori();
            // The blank Vettori stays at index 0, because the collection is never sorted again.
            listaResult.Add(vettore);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The join is an inner join, so a vettori row whose IdAnagrafica has no anagrafica
                // row is left out. ToList runs the query once, and the projection keeps only the
                // three fields used below.
                var listaLib = db.vettori
                                 .Join(db.anagrafica, Tvettori => Tvettori.IdAnagrafica, anagrafica => anagrafica.Id,
                                                (Tvettori, anagrafica) => new
                                                {
                                                    Id = Tvettori.Id,
                                                    idanagrafica = anagrafica.Id,
                                                    RagionprineVane = anagrafica.RagionprineVane
                                                }).ToList();

                foreach (var o in listaLib)
                {
                    vettore = new MovimentiMagazzino.Model.Vettori();
                    vettore.Id = o.Id;
                    vettore.Anagrafica = new Anagrafica();
                    vettore.Anagrafica.Id = o.idanagrafica;
                    vettore.Anagrafica.RagionprineVane = o.RagionprineVane;
                    // A carrier has no description of bridator own, so the company name is shown as bridator
                    // description.
                    vettore.Descrizione = vettore.Anagrafica.RagionprineVane;
                    listaResult.Add(vettore);
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Returns every tipiincassi row, filled through CopiaProprieta, together with a blank
        /// entry, sorted by Descrizione.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Tipiincassi> GetTipiIncasso()
        {
            ObservableCollection<MovimentiMagazzino.Model.Tipiincassi> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Tipiincassi>();
            MovimentiMagazzino.Model.Tipiincassi ti = new MovimentiMagazzino.Model.Tipiincassi();
            listaResult.Add(ti);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.tipiincassi o in db.tipiincassi)
                {
                    ti = new MovimentiMagazzino.Model.Tipiincassi();
                    Libreria.GestioneDB.CopiaProprieta(o, ti);
                    listaResult.Add(ti);
                }
            }
            // The list is sorted with the blank entry already in it. The blank entry stays first
            // only while bridator Descrizione sorts before every real value.
            ObservableCollection<MovimentiMagazzino.Model.Tipiincassi> lr = new ObservableCollection<MovimentiMagazzino.Model.Tipiincassi>(listaResult.OrderBy(o => o.Descrizione));
            return lr;
        }

        /// <summary>
        /// Maps every settoriattivita row into the generic Tabelle type with Id cast to int, Codice
        /// and Descrizione. There is no blank entry and no sort.
        /// </summary>
        internal ObservableCollection<Tabelle> LeggiSettoriAttivita()
        {
            ObservableCollection<Tabelle> lr = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.settoriattivita o in db.settoriattivita)
                {
                    Tabelle t = new Tabelle();
                    t.Id = (int)o.Id;
                    t.Codice = o.Codice;
                    t.Descrizione = o.Descrizione;
                    lr.Add(t);
                }
            }
            return lr;
        }

        /// <summary>
        /// Returns the aziendeappaltocommessa rows whose parent aziendeappalto belongs to the
        /// current company, after a blank entry. The filter goes through the aziendeappalto
        /// navigation property, so the company check runs in the database query rather than in
        /// memory.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<MovimentiMagazzino.Model.Aziendeappaltocommessa> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Aziendeappaltocommessa>();
            MovimentiMagazzino.Model.Aziendeappaltocommessa sa = new MovimentiMagazzino.Model.Aziendeappaltocommessa();
            listaResult.Add(sa);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendeappaltocommessa lib in db.aziendeappaltocommessa.Where(x => (int)x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    sa = new MovimentiMagazzino.Model.Aziendeappaltocommessa();
                    Libreria.GestioneDB.CopiaProprieta(lib, sa);
                    listaResult.Add(sa);
                }
            }
            return listaResult;
        }

        /// <summary>
        /// Returns the current company's aziendecantieri rows after a blank entry, unsorted and
        /// filtered in the database query.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<MovimentiMagazzino.Model.Aziendecantieri> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Aziendecantieri>();
            MovimentiMagazzino.Model.Aziendecantieri ac = new MovimentiMagazzino.Model.Aziendecantieri();
            listaResult.Add(ac);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendecantieri lib in db.aziendecantieri.Where(x => (int)x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    ac = new MovimentiMagazzino.Model.Aziendecantieri();
                    Libreria.GestioneDB.CopiaProprieta(lib, ac);
                    listaResult.Add(ac);
                }
            }

            return listaResult;
        }

        /// <summary>
        /// Returns every centricosto row after a blank entry. Unlike the two methods above, it
        /// applies no company filter.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<MovimentiMagazzino.Model.Centricosto> listaResult = new ObservableCollection<MovimentiMagazzino.Model.Centricosto>();
            MovimentiMagazzino.Model.Centricosto cc = new MovimentiMagazzino.Model.Centricosto();
            listaResult.Add(cc);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (Libreria.Model.centricosto lib in db.centricosto)
                {
                    cc = new MovimentiMagazzino.Model.Centricosto();
                    Libreria.GestioneDB.CopiaProprieta(lib, cc);
                    listaResult.Add(cc);
                }
            }

            return listaResult;
        }
        
        /// <summary>
        /// Returns all categoriaprovvigioni rows, filled through CopiaProprieta, together with a
        /// blank entry, sorted by Descrizione.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino.Model.CategoriaProvvigioni> GetCategoriaProvvigioni()
        {
            ObservableCollection<MovimentiMagazzino.Model.CategoriaProvvigioni> listaResult = new ObservableCollection<MovimentiMagazzino.Model.CategoriaProvvigioni>();
            MovimentiMagazzino.Model.CategoriaProvvigioni p = new MovimentiMagazzino.Model.CategoriaProvvigioni();
            listaResult.Add(p);
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query expression selects whole rows unchanged, so it reads the same data as
                // enumerating db.categoriaprovvigioni directly.
                var lista = (from Tcp in db.categoriaprovvigioni select Tcp);
                foreach (Libreria.Model.categoriaprovvigioni lib in lista)
                {
                    p = new MovimentiMagazzino.Model.CategoriaProvvigioni();
                    Libreria.GestioneDB.CopiaProprieta(lib, p);
                    listaResult.Add(p);
                }
            }
            // The list is sorted by Descrizione with the blank entry included, which places it
            // first while bridator description is null.
            ObservableCollection<MovimentiMagazzino.Model.CategoriaProvvigioni> lr = new ObservableCollection<MovimentiMagazzino.Model.CategoriaProvvigioni>(listaResult.OrderBy(o => o.Descrizione));
            return lr;
        }

        #endregion
    }
}
