/*
 * Reads accounting reference data for the current company from the database through
 * LibreriaDBContext and returns it as ObservableCollection lists of model objects. Each method
 * opens its own short-lived context, builds new model objects from the rows and returns them, so
 * the lists stay usable after the context is disposed. Most loaders fill the new objects through
 * GestioneDB.CopiaProprieta, and several put one blank entry at the head of the list.
 * GetClientiFornitori instead runs raw SQL over the context's connection. LeggiClifor then narrows
 * an existing client or supplier list to those that appear in the journal of a given account type.
 */
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using Libreria.DataContext;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Libreria;
using GestioneAnagrafica;
using LibreriaContabilita.Model;
using EstrattoConto.Model;

namespace EstrattoConto.DataAccess
{
    /// <summary>
    /// Holds no state, so every method can be called on its own and in any order; each call opens
    /// and disposes its own database context.
    /// </summary>
    public class EstrattoContoProvider
    {
        public EstrattoContoProvider()
        {

        }

        /// <summary>
        /// Returns every sector of activity, each with its customer, supplier and member accounts
        /// taken from the account rows of the given structure only.
        /// </summary>
        public ObservableCollection<Settoriattivita> CaricaSettoriAttivita(int idstruttura)
        {
            var l = new ObservableCollection<Settoriattivita>();

            using (var db = new LibreriaDBContext())
            {
                // The account subquery filters on idstruttura, not the outer sector query. A
                // sector with no accounts for this structure is still returned, with its three
                // account fields left unset.
                var t = from Tatt in db.settoriattivita select new { attivita = Tatt, conti = (from Tconti in db.settoriattivitaconti where Tconti.IdSettore == Tatt.Id && Tconti.IdStruttura == idstruttura select Tconti).ToList() };

                foreach (var elemento in t.ToList())
                {
                    var settore = new Settoriattivita();
                    settore.Id = elemento.attivita.Id;
                    settore.Codice = elemento.attivita.Codice;
                    settore.Descrizione = elemento.attivita.Descrizione;

                    foreach (var el1 in elemento.conti)
                    {
                        // Each account row fills one field by its Tipo code, and unknown codes are
                        // ignored. If two rows share a code, the later one in enumeration order
                        // overwrites the earlier.
                        switch (el1.Tipo)
                        {
                            case "C":
                                settore.ContoCliente = el1.Conto;
                                break;
                            case "F":
                                settore.ContoFornitore = el1.Conto;
                                break;
                            case "S":
                                settore.ContoSocio = el1.Conto;
                                break;
                            default:
                                break;
                        }
                    }

                    l.Add(settore);
                }
            }

            return l;
        }

        /// <summary>
        /// Returns the company's activities that are not flagged as non-accounting, each with its
        /// yearly data rows copied into ListaEsercizi.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(int idazienda)
        {
            var l = new ObservableCollection<Aziendeattivita>();

            // The list always starts with a new, empty Aziendeattivita, so index 0 is never a
            // database row and the returned count is one more than the matches.
            var settore = new Aziendeattivita();

            l.Add(settore);

            using (var db = new LibreriaDBContext())
            {
                // An activity whose swAttivitaNoContabile is null counts the same as false and is
                // kept; only an explicit true is excluded.
                var t = from attivita in db.aziendeattivita where attivita.IdAziende == idazienda && (attivita.swAttivitaNoContabile == null || attivita.swAttivitaNoContabile == false) select new { attivita.Id, attivita.Codice, attivita.Descrizione, attivita.DataInizioAttivita, attivita.DataFineAttivita, atd = (from da in db.aziendeattivitadatiannuali where da.IdAttivita == attivita.Id select da).ToList() };

                foreach (var elemento in t.ToList())
                {
                    settore = new Aziendeattivita();
                    settore.Id = elemento.Id;
                    settore.Codice = elemento.Codice;
                    settore.Descrizione = elemento.Descrizione;
                    settore.DataInizioAttivita = elemento.DataInizioAttivita;
                    settore.DataFineAttivita = elemento.DataFineAttivita;
                    settore.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();

                    foreach (var el1 in elemento.atd)
                    {
                        var SerieTipidoc = new Aziendeattivitadatiannuali();

                        // Each yearly data row is copied into a fresh object, so ListaEsercizi
                        // holds objects separate from the entities read here.
                        GestioneDB.CopiaProprieta(el1, SerieTipidoc);

                        settore.ListaEsercizi.Add(SerieTipidoc);
                    }

                    l.Add(settore);
                }
            }

            return l;
        }

        /// <summary>
        /// Returns the company's job orders, matched through their linked contract's IdAzienda,
        /// after one blank entry at index 0.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse(int idazienda)
        {
            var l = new ObservableCollection<Aziendeappaltocommessa>();

            var settore = new Aziendeappaltocommessa();

            l.Add(settore);

            using (var db = new LibreriaDBContext())
            {
                // The query is enumerated while the context is still open, and each row is copied
                // before the context is disposed.
                foreach (var el1 in db.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == idazienda))
                {
                    settore = new Aziendeappaltocommessa();

                    GestioneDB.CopiaProprieta(el1, settore);

                    l.Add(settore);
                }
            }

            return l;
        }

        /// <summary>
        /// Returns the company's building sites after one blank entry at index 0, each row copied
        /// into a new Aziendecantieri.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri(int idazienda)
        {
            var l = new ObservableCollection<Aziendecantieri>();

            var settore = new Aziendecantieri();

            l.Add(settore);

            using (var db = new LibreriaDBContext())
            {
                foreach (var el1 in db.aziendecantieri.Where(x => x.IdAzienda == idazienda))
                {
                    settore = new Aziendecantieri();

                    GestioneDB.CopiaProprieta(el1, settore);

                    l.Add(settore);
                }
            }

            return l;
        }

        /// <summary>
        /// Returns all cost centres with no company filter, after one blank entry at index 0.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            var l = new ObservableCollection<Centricosto>();

            var codice = new Centricosto();

            l.Add(codice);

            using (var db = new LibreriaDBContext())
            {
                foreach (var el1 in db.centricosto)
                {
                    codice = new Centricosto();

                    GestioneDB.CopiaProprieta(el1, codice);

                    l.Add(codice);
                }
            }

            return l;
        }

        /// <summary>
        /// Reads every client or supplier with its registry data, payment terms and legal-address
        /// town through one raw SQL query, then returns them sorted by company name.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            var list = new ObservableCollection<ClientiFornitori>();

            using (var db = new LibreriaDBContext())
            {
                // The statement has no WHERE clause, so every clifor row that has a matching
                // anagrafica row is returned, whatever the company.
                var sql = string.Format(
                    "SELECT clifor.Id, clifor.IdAnagrafica, clifor.Codice, clifor.IdSettoreAttivita, clifor.TipoBlackList, ");
                sql += "clifor.Zona, ";
                sql +=
                    "anagrafica.RagionprineVane, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.DescrizioneInterna, ";
                sql += "anagrafica.RicercaBreve, anagrafica.NumeroTelefono1, ";
                sql +=
                    "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale,anagrafica.NumeroCivicoLegale, anagrafica.ComuneLegale, ";
                sql += "tipipagamenti.Codice as CondizionePagamento, tipipagamenti.Descrizione as descritippag, ";
                // The town name comes from a table in a separate database, named in full with bridator
                // three-part name; the LEFT JOIN keeps clients and suppliers whose town code has
                // no match.
                sql += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune ";
                sql += "FROM clifor ";
                sql += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
                sql += "LEFT OUTER JOIN tipipagamenti ON tipipagamenti.Codice = clifor.CondizionePagamento ";
                sql += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";

                using (var command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // The connection is opened explicitly because the command is built on the
                    // context's DbConnection and ExecuteReader needs it open.
                    db.Database.OpenConnection();

                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            ClientiFornitori contatto = new ClientiFornitori();

                            contatto.Id = (int)reader["Id"];
                            contatto.IdAnagrafica = (int)reader["IdAnagrafica"];
                            contatto.Codice = (int)reader["Codice"];

                            // The value is unboxed first as short? and then widened to int?, since
                            // a boxed value can only be unboxed to its own type or its nullable
                            // form.
                            if (reader["IdSettoreAttivita"] != DBNull.Value)
                                contatto.IdSettoreAttivita = (int?)(short?)reader["IdSettoreAttivita"];

                            if (reader["TipoBlackList"] != DBNull.Value)
                                contatto.TipoBlackList = (string)reader["TipoBlackList"];

                            if (reader["Zona"] != DBNull.Value)
                                contatto.Zona = (string)reader["Zona"];

                            contatto.RagionprineVane = (string)reader["RagionprineVane"];

                            if (reader["CodiceFiscale"] != DBNull.Value)
                                contatto.CodiceFiscale = (string)reader["CodiceFiscale"];

                            if (reader["PartitaIva"] != DBNull.Value)
                                contatto.PartitaIva = (string)reader["PartitaIva"];

                            // When there is no internal description, the company name is used
                            // instead, so DescrizioneInterna is always filled. RagionprineVane is
                            // cast with no DBNull test, so a null there would throw.
                            if (reader["DescrizioneInterna"] != DBNull.Value)
                                contatto.DescrizioneInterna = (string)reader["DescrizioneInterna"];
                            else
                                contatto.DescrizioneInterna = (string)reader["RagionprineVane"];

                            if (reader["RicercaBreve"] != DBNull.Value)
                                contatto.RicercaBreve = (string)reader["RicercaBreve"];

                            // Payment terms are shown as the code and the description joined by
                            // one space, and are left unset when the client has no code.
                            if (reader["CondizionePagamento"] != DBNull.Value)
                                contatto.CondizionePagamento = (string)reader["CondizionePagamento"] + " " + (string)reader["descritippag"];

                            if (reader["NumeroTelefono1"] != DBNull.Value)
                                contatto.Telefono = (string)reader["NumeroTelefono1"];

                            // Null address parts become null or empty strings before being passed
                            // to Varie.IndirizzoComuneCompleto, which builds the single Indirizzo
                            // text.
                            int? tipologiaIndirizo = null;
                            var indirizzo = string.Empty;
                            var numeroCivico = string.Empty;

                            if (reader["TipologiaIndirizzoLegale"] != DBNull.Value)
                                tipologiaIndirizo = (int?)reader["TipologiaIndirizzoLegale"];

                            if (reader["IndirizzoLegale"] != DBNull.Value)
                                indirizzo = (string)reader["IndirizzoLegale"];

                            if (reader["NumeroCivicoLegale"] != DBNull.Value)
                                numeroCivico = (string)reader["NumeroCivicoLegale"];

                            contatto.Indirizzo = Varie.IndirizzoComuneCompleto(tipologiaIndirizo, indirizzo, numeroCivico);

                            // Localita is set only when both the town code and bridator looked-up
                            // description are present; otherwise it stays at bridator default.
                            if (reader["ComuneLegale"] != DBNull.Value)
                            {
                                var comune = (string)reader["ComuneLegale"];

                                if (reader["descrizionecomune"] != DBNull.Value)
                                    contatto.Localita = (string)reader["descrizionecomune"];
                            }

                            list.Add(contatto);
                        }
                    }
                }
            }

            // Sorting happens in memory after all rows are read. The sorted copy is returned, and
            // the unsorted list is dropped.
            var l = new ObservableCollection<ClientiFornitori>(list.OrderBy(x => x.RagionprineVane));

            return l;
        }

        /// <summary>
        /// Returns every account row of the journal entry with Id idPn, each copied into a detached
        /// Primanotaconti.
        /// </summary>
        public ObservableCollection<Primanotaconti> GetSottoconti(int idPn)
        {
            var l = new ObservableCollection<Primanotaconti>();

            using (var db = new LibreriaDBContext())
            {
                var t = from Tpnc in db.primanotaconti where Tpnc.IdPrimaNota == idPn select new { movcon = Tpnc };

                foreach (var elemento in t.ToList())
                {
                    var primanotaconto = new Primanotaconti();

                    GestioneDB.CopiaProprieta(elemento.movcon, primanotaconto);

                    l.Add(primanotaconto);
                }
            }

            return l;
        }

        /// <summary>
        /// Keeps, in their original order, the entries of listaClientiFornitori whose Id appears as
        /// IdScheda in the current company's journal rows of account type tipoconto. Only rows from
        /// the given year and the year before count.
        /// </summary>
        internal ObservableCollection<ClientiFornitori> LeggiClifor(
            ObservableCollection<ClientiFornitori> listaClientiFornitori, string tipoconto, int esercizio)
        {
            var l = new ObservableCollection<ClientiFornitori>();

            using (var db = new LibreriaDBContext())
            {
                // The matching journal rows are loaded into memory once, before the loop. For
                // esercizio N, rows of years N and N-1 both qualify. InfoGlobali.IdAziendaCorrente
                // must already hold the current company when this runs.
                var tScheda = (from Tpnc in db.primanotaconti
                              join pn in db.primanota on Tpnc.IdPrimaNota equals pn.Id
                              where pn.IdAzienda == InfoGlobali.IdAziendaCorrente && Tpnc.TipoConto == tipoconto &&
                                    (pn.Esercizio == esercizio || pn.Esercizio == esercizio - 1)
                              select new { Id = Tpnc.Id, TipoConto = Tpnc.TipoConto, IdScheda = Tpnc.IdScheda }).ToList();

                var count = 0;
                foreach (var clifor in listaClientiFornitori)
                {
                    count++;
                    // A client or supplier with no journal row in those two years is skipped, so
                    // the result can be empty even when the input list is not.
                    if (tScheda.Count(x => x.IdScheda == clifor.Id) == 0) continue;

                    l.Add(clifor);
                }
            }

            return l;
        }
    }
}
