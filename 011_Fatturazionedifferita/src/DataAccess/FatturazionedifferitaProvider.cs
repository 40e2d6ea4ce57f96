/*
 * Loads lookup lists for the screens (customers and suppliers, delivery destinations, agents with
 * their commissions and subagents, job orders, aziendecantieri rows and cost centres) and reads
 * and saves a three-level hierarchy: a datife header, its datifedocumenti and each document's
 * datiferighimovimenti. Every method opens its own LibreriaDBContext and copies entities into
 * model objects with Libreria.GestioneDB.CopiaProprieta, so nothing returned stays tied to a
 * context. Several loaders restrict rows to Libreria.InfoGlobali.IdAziendaCorrente. Saving is done
 * one record at a time, and each save writes the database Id back onto the model object it was
 * given.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows.Controls;
using Controlli;
using Fatturazionedifferita.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino.Model;
using Agenti = LibreriaMagazzino.Model.Agenti;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;

namespace Fatturazionedifferita.DataAccess
{
    /// <summary>
    /// Holds no state, so calls can be made in any order. Each method creates and disposes its own
    /// context before returning, and hands back new model objects filled by copying.
    /// </summary>
    public class FatturazionedifferitaProvider
    {
        public FatturazionedifferitaProvider()
        { }

        /// <summary>
        /// Loads every customer/supplier joined to bridator registry record, with payment terms and
        /// location data. This method does not filter by the current company.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            // Created outside the try so that, if the query fails partway, the rows added so far
            // are still returned after the error message.
            var ClientiFornitori = new ObservableCollection<ClientiFornitori>();
            ClientiFornitori.Clear();

            try
            {
                using (var Db = new LibreriaDBContext())
                {
                    // The inner join drops clifor rows whose IdAnagrafica has no anagrafica row.
                    // The query is not materialized with ToList, so it runs while the foreach
                    // enumerates it, inside the context's using block.
                    var query = (from Tclifor in Db.clifor
                                 join Tana in Db.anagrafica on Tclifor.IdAnagrafica equals Tana.Id
                                 select new
                                 {
                                     Tclifor.Id,
                                     Tclifor.IdAnagrafica,
                                     Tclifor.Codice,
                                     Tana.RagionprineVane,
                                     Tana.DescrizioneInterna,
                                     Tana.RicercaBreve,
                                     Tana.IndirizzoLegale,
                                     Tana.ComuneLegale,
                                     Tana.LocalitaLegale,
                                     Tana.CodiceFiscale,
                                     Tana.PartitaIva,
                                     Tclifor.IdSettoreAttivita,
                                     Tclifor.TipoBlackList,
                                     CondPag = Tclifor.tipipagamenti.Codice + " " + Tclifor.tipipagamenti.Descrizione,
                                     Telefono = Tana.NumeroTelefono1,
                                     Tclifor.Zona,
                                     Tclifor.IdClienteFatturaGiroTre,
                                     swRaggruppamentoEffetti = Tclifor.swRaggruppamentoEffetti,
                                     IdClienteContabilizzazioneFatture = Tclifor.IdClienteContabilizzazioneFatture,
                                     swSplitPayment = Tclifor.swSplitPayment,
                                 });

                    foreach (var item in query)
                    {
                        // DescrizioneInterna falls back to RagionprineVane when it is null or
                        // empty, so the internal description has text whenever the main name does.
                        var Cliente = new ClientiFornitori()
                        {
                            Id = item.Id,
                            IdAnagrafica = item.IdAnagrafica,
                            Codice = item.Codice,
                            RagionprineVane = item.RagionprineVane,
                            DescrizioneInterna = string.IsNullOrEmpty(item.DescrizioneInterna) ? item.RagionprineVane : item.DescrizioneInterna,
                            RicercaBreve = item.RicercaBreve,
                            Indirizzo = item.IndirizzoLegale,
                            CodiceFiscale = item.CodiceFiscale,
                            PartitaIva = item.PartitaIva,
                            IdSettoreAttivita = item.IdSettoreAttivita != null ? (int?)item.IdSettoreAttivita : null,
                            TipoBlackList = item.TipoBlackList,
                            CondizionePagamento = item.CondPag,
                            Telefono = item.Telefono,
                            Zona = item.Zona,
                            IdClienteFatturaGiroTre = item.IdClienteFatturaGiroTre,
                            swRaggruppamentoEffetti = item.swRaggruppamentoEffetti,
                            IdClienteContabilizzazioneFatture = item.IdClienteContabilizzazioneFatture,
                            swSplitPayment = item.swSplitPayment
                        };

                        // Localita is built only when ComuneLegale matches an entry in the
                        // in-memory RicercaComuneProvider.ListaComuni, and otherwise keeps the
                        // model default. The format is the town description at width 40,
                        // CodiceAuto at width 2, a space and the CAP zero-padded to five digits,
                        // so Cap 123 ends as "00123".
                        if (item.ComuneLegale != null)
                        {
                            var comuneLocalita = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
                            if (comuneLocalita != null)
                                Cliente.Localita += Libreria.FunzioniStringhe.PadRight(comuneLocalita.Descrizione, 40) +
                                    Libreria.FunzioniStringhe.PadRight(comuneLocalita.CodiceAuto, 2) + " " +
                                    comuneLocalita.Cap.ToString("00000");
                        }

                        // When ComuneLegale is null, a new Comuni carrying only LocalitaLegale is
                        // used, so the assignment below copies that object's default IdRegione and
                        // IdProvincia. When a code is present but not found in ListaComuni, comune
                        // is null and both properties stay unset.
                        var comune = new Comuni();
                        if (item.ComuneLegale == null)
                            comune.Descrizione = item.LocalitaLegale;
                        else
                            comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == item.ComuneLegale);
                        
                        // Codes that start with "Z" are stored in Nazione and skip the region and
                        // province assignment entirely.
                        if (item.ComuneLegale != null && item.ComuneLegale.StartsWith("Z"))
                            Cliente.Nazione = item.ComuneLegale;
                        else
                        {
                            if (comune != null)
                            {
                                Cliente.IdRegione = comune.IdRegione;
                                Cliente.IdProvincia = comune.IdProvincia;
                            }
                        }

                        ClientiFornitori.Add(Cliente);
                    }
                }


            }
            catch (Exception ex)
            {
                // Any failure in the query or the town lookups is shown through
                // InfoGlobali.MboxErrore and then swallowed. The caller always receives a
                // collection, which may be partial or empty.
                InfoGlobali.MboxErrore(GenericClass.MessaggioErrore, ex, true);
            }
            return ClientiFornitori;
        }

        /// <summary>
        /// Reads delivery destinations through raw SQL so the town description can come from the
        /// comuni table in the ZENRELOR_Files database. The left join keeps destinations whose town
        /// code has no match.
        /// </summary>
        internal ObservableCollection<Fatturazionedifferita.Model.Clifordestinazioni> GetDestinazioni()
        {
            ObservableCollection<Fatturazionedifferita.Model.Clifordestinazioni> ListaDestin = new ObservableCollection<Fatturazionedifferita.Model.Clifordestinazioni>();
            ListaDestin.Clear();

            // Unlike GetClientiFornitori there is no try/catch here, so SQL errors and cast errors
            // propagate to the caller.
            using (var db = new LibreriaDBContext())
            {
                // The SQL is plain concatenation with no WHERE clause and no parameters, so every
                // destination row is returned. The inner join drops destinations whose
                // IdAnagrafica has no anagrafica row. The three-part name needs the ZENRELOR_Files
                // database reachable from the same connection.
                var stringa = string.Format("select clifordestinazioni.Id, clifordestinazioni.IdClifor, clifordestinazioni.IdAnagrafica, clifordestinazioni.swNonAttiva, ");
                stringa += "anagrafica.RagionprineVane, anagrafica.RicercaBreve, anagrafica.DescrizioneInterna, anagrafica.ComuneLegale, ";
                stringa += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale, anagrafica.NumeroCivicoLegale, ";
                stringa += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune ";
                stringa += "from clifordestinazioni ";
                stringa += "inner join anagrafica on anagrafica.Id = clifordestinazioni.IdAnagrafica ";
                stringa += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";

                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = stringa;

                    // The connection obtained through GetDbConnection is not opened by
                    // CreateCommand, so OpenConnection must come before ExecuteReader. Disposing
                    // the context at the end of the using closes it again.
                    db.Database.OpenConnection();

                    using (DbDataReader dataReader = cmd.ExecuteReader())
                    {
                        while (dataReader.Read())
                        {
                            var dest = new Fatturazionedifferita.Model.Clifordestinazioni();
                            // Id, IdClifor and IdAnagrafica are cast directly, so a NULL in any of
                            // them throws InvalidCastException. Every other column is checked
                            // against DBNull first and keeps its default when null.
                            dest.Id = (int)dataReader["Id"];
                            dest.IdClifor = (int)dataReader["IdClifor"];
                            dest.IdAnagrafica = (int)dataReader["IdAnagrafica"];
                            if (dataReader["swNonAttiva"] != DBNull.Value) dest.swNonAttiva = (bool?)dataReader["swNonAttiva"];
                            dest.AnagraficaDestinazione = new GestioneAnagrafica.Model.Anagrafica();
                            if (dataReader["RagionprineVane"] != DBNull.Value) dest.AnagraficaDestinazione.RagionprineVane = (string)dataReader["RagionprineVane"];
                            if (dataReader["RicercaBreve"] != DBNull.Value) dest.AnagraficaDestinazione.RicercaBreve = (string)dataReader["RicercaBreve"];
                            if (dataReader["DescrizioneInterna"] != DBNull.Value) dest.AnagraficaDestinazione.DescrizioneInterna = (string)dataReader["DescrizioneInterna"];
                            if (dataReader["ComuneLegale"] != DBNull.Value) dest.AnagraficaDestinazione.ComuneLegale = (string)dataReader["ComuneLegale"];
                            // descrizionecomune is DBNull when the left join finds no town, which
                            // leaves DescrizioneComuneLegale unset for that destination.
                            if (dataReader["descrizionecomune"] != DBNull.Value) dest.AnagraficaDestinazione.DescrizioneComuneLegale = (string)dataReader["descrizionecomune"];
                            if (dataReader["TipologiaIndirizzoLegale"] != DBNull.Value) dest.AnagraficaDestinazione.TipologiaIndirizzoLegale = (int?)dataReader["TipologiaIndirizzoLegale"];
                            if (dataReader["IndirizzoLegale"] != DBNull.Value) dest.AnagraficaDestinazione.IndirizzoLegale = (string)dataReader["IndirizzoLegale"];
                            if (dataReader["NumeroCivicoLegale"] != DBNull.Value) dest.AnagraficaDestinazione.NumeroCivicoLegale = (string)dataReader["NumeroCivicoLegale"];

                            // Built only after the type, street and house number have all been
                            // read. Any part that was NULL is passed as its default value.
                            dest.AnagraficaDestinazione.IndirizzoLegaleCompleto = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(
                                dest.AnagraficaDestinazione.TipologiaIndirizzoLegale,
                                dest.AnagraficaDestinazione.IndirizzoLegale,
                                dest.AnagraficaDestinazione.NumeroCivicoLegale);

                            // Copio alcuni dati riepilogativi
                            dest.RagionprineVane = dest.AnagraficaDestinazione.RagionprineVane;
                            dest.RicercaBreve = dest.AnagraficaDestinazione.RicercaBreve;
                            dest.DescrizioneInterna = dest.AnagraficaDestinazione.DescrizioneInterna;
                            // LocalitaLegale and IndirizzoDomicilio are not read by the query, so
                            // these two copies take whatever the newly created Anagrafica holds.
                            dest.LocalitaLegale = dest.AnagraficaDestinazione.LocalitaLegale;
                            dest.IndirizzoDomicilio = dest.AnagraficaDestinazione.IndirizzoDomicilio;
                            dest.DescrizioneComuneLegale = dest.AnagraficaDestinazione.DescrizioneComuneLegale;
                            dest.IndirizzoLegaleCompleto = dest.AnagraficaDestinazione.IndirizzoLegaleCompleto;
                            ListaDestin.Add(dest);
                        }
                    }
                }
            }
            return ListaDestin;
        }

        /// <summary>
        /// Returns only agents of the current company. The outer ToList runs the query while the
        /// context is open, and the loop below then works on the materialized results.
        /// </summary>
        internal ObservableCollection<Agenti> GetAgenti()
        {
            var ListaAgenti = new ObservableCollection<Agenti>();

            using (var Db = new LibreriaDBContext())
            {
                var Qry = (from Tagenti in Db.agenti
                           where Tagenti.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente
                           select new
                           {
                               agente = Tagenti,
                               Tagenti.clifor.Codice,
                               Tagenti.clifor.anagrafica.RagionprineVane,
                               Tagenti.swSenzaAccise,
                               provvigioni = Tagenti.agentiprovvigioni.Select(Tprovv => Tprovv),
                               sub = Tagenti.agentisubagenti.Select(Tsub => Tsub),
                           }).ToList();

                foreach (var item in Qry)
                {
                    var ItemAgenti = new Agenti();
                    // CopiaProprieta fills the model from the entity first. Codice,
                    // RagionprineVane and swSenzaAccise are assigned afterwards from the
                    // projection, so these values override whatever the copy set; Codice and
                    // RagionprineVane come from the agent's clifor and its anagrafica.
                    Libreria.GestioneDB.CopiaProprieta(item.agente, ItemAgenti);
                    ItemAgenti.Codice = item.Codice;
                    ItemAgenti.RagionprineVane = item.RagionprineVane;
                    ItemAgenti.swSenzaAccise = item.swSenzaAccise;
                    // Provvigioni and SubAgenti are always created, so an agent with no rows gets
                    // empty collections rather than null. Each row is copied into a new model
                    // object.
                    ItemAgenti.Provvigioni = new ObservableCollection<Agentiprovvigioni>();
                    foreach (var provv in item.provvigioni)
                    {
                        var Itemprovv = new Agentiprovvigioni();
                        Libreria.GestioneDB.CopiaProprieta(provv, Itemprovv);
                        ItemAgenti.Provvigioni.Add(Itemprovv);
                    }
                    ItemAgenti.SubAgenti = new ObservableCollection<Agentisubagenti>();
                    foreach (var provv in item.sub)
                    {
                        var Itemsub = new Agentisubagenti();
                        Libreria.GestioneDB.CopiaProprieta(provv, Itemsub);
                        ItemAgenti.SubAgenti.Add(Itemsub);
                    }
                    ListaAgenti.Add(ItemAgenti);
                }
            }
            return ListaAgenti;
        }

        /// <summary>
        /// A blank Aziendeappaltocommessa is added before any database row, so the list is never
        /// empty and real job orders start at index 1. Only job orders whose aziendeappalto has
        /// IdAzienda equal to the current company are included.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            var commesse = new ObservableCollection<Aziendeappaltocommessa>();
            var commessa = new Aziendeappaltocommessa();
            commesse.Add(commessa);
            using (var Db = new LibreriaDBContext())
            {
                foreach (var comm in Db.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    commessa = new Aziendeappaltocommessa();
                    Libreria.GestioneDB.CopiaProprieta(comm, commessa);
                    commesse.Add(commessa);
                }
            }
            return commesse;
        }

        /// <summary>
        /// Carica i cantieri legati all'azienda corrente
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            // Same shape as CaricaCommesse: index 0 is a blank Aziendecantieri, and the rest are
            // copies of aziendecantieri rows filtered directly on IdAzienda for the current
            // company.
            var cantieri = new ObservableCollection<Aziendecantieri>();
            var cantiere = new Aziendecantieri();
            cantieri.Add(cantiere);
            using (var Db = new LibreriaDBContext())
            {
                foreach (var cant in Db.aziendecantieri.Where(x => x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    cantiere = new Aziendecantieri();
                    Libreria.GestioneDB.CopiaProprieta(cant, cantiere);
                    cantieri.Add(cantiere);
                }
            }
            return cantieri;
        }

        /// <summary>
        /// Also starts with a blank entry at index 0, but Db.centricosto is read with no company
        /// condition, so every centricosto row is included.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            var ListaCentro = new ObservableCollection<Centricosto>();
            var Centrocosto = new Centricosto();
            ListaCentro.Add(Centrocosto);
            using (var Db = new LibreriaDBContext())
            {
                foreach (var cant in Db.centricosto)
                {
                    Centrocosto = new Centricosto();
                    Libreria.GestioneDB.CopiaProprieta(cant, Centrocosto);
                    ListaCentro.Add(Centrocosto);
                }
            }
            return ListaCentro;
        }

        /// <summary>
        /// Returns an empty Datife, with ListaDocumenti still null, when no row matches the id.
        /// Otherwise it returns the header with bridator documents and their lines.
        /// </summary>
        internal Datife LeggiDatiFe(int iddatife)
        {
            var fe = new Datife();
            using (var Db = new LibreriaDBContext())
            {
                // One projection brings back the header, its documents and each document's lines.
                // The inner ToList on documents materializes them together with the header.
                var Qry = (from Tfe in Db.datife
                           where Tfe.Id == iddatife
                           select new
                           {
                               fe = Tfe,
                               documenti = Tfe.datifedocumenti.Select(Tdoc => new { documento = Tdoc, righi = Tdoc.datiferighimovimenti.Select(Trighi => Trighi)}).ToList()
                           }).ToList();
                foreach (var item in Qry)
                {
                    // ListaDocumenti is created only inside this loop. It is therefore non-null
                    // exactly when a header matched, and empty when that header has no documents.
                    Libreria.GestioneDB.CopiaProprieta(item.fe, fe);
                    fe.ListaDocumenti = new ObservableCollection<Datifedocumenti>();
                    foreach (var itemdoc in item.documenti)
                    {
                        var docs = new Datifedocumenti();
                        Libreria.GestioneDB.CopiaProprieta(itemdoc.documento, docs);
                        docs.ListaRighi = new ObservableCollection<Datiferighimovimenti>();
                        foreach (var itemrighi in itemdoc.righi)
                        {
                            var rigo = new Datiferighimovimenti();
                            Libreria.GestioneDB.CopiaProprieta(itemrighi, rigo);
                            docs.ListaRighi.Add(rigo);
                        }
                        fe.ListaDocumenti.Add(docs);
                    }
                    // The break keeps only the first matching header, so the loop body runs at
                    // most once.
                    break;
                }
            }
            return fe;
        }

        /// <summary>
        /// Insert-or-update for a header. An Id of 0 means a new datife entity is created and
        /// added; any other Id loads the existing row with First, which throws
        /// InvalidOperationException if that Id no longer exists. CopiaProprieta then overwrites
        /// the entity from the model.
        /// </summary>
        public void AggiornaDatiFe(Datife itemdarec)
        {

            using (var Db = new LibreriaDBContext())
            {
                var DatiFe = new Libreria.Model.datife();
                if (itemdarec.Id != 0)
                    DatiFe = Db.datife.First(x => x.Id == itemdarec.Id);
                Libreria.GestioneDB.CopiaProprieta(itemdarec, DatiFe);
                if (itemdarec.Id == 0)
                    Db.datife.Add(DatiFe);
                // itemdarec.Id is written back only when Salvadati reports success. On failure the
                // model keeps its previous Id (0 for a new record), so a later call goes down the
                // insert path again.
                bool SalvaOk = Libreria.GestioneDB.Salvadati(Db);
                if (SalvaOk)
                {
                    if (DatiFe.Id == 0)
                    { //Nuovo inserimento, Non ho l'id del nuovo record quindi faccio una Remove/Save/Add/Save per farlo generare su db e aggiorno la maschera con l'id corretto
                        Db.datife.Remove(DatiFe);
                        Db.SaveChanges();
                        Db.datife.Add(DatiFe);
                        Db.SaveChanges();
                    }
                    // For an existing record this reassigns the same Id. For a new one it carries
                    // the database value back to the caller's object.
                    itemdarec.Id = DatiFe.Id;
                }
            }
        }

        /// <summary>
        /// Same insert-or-update flow as AggiornaDatiFe, applied to one datifedocumenti entity.
        /// Nothing here iterates ListaRighi; lines are saved one at a time through
        /// AggiornaFeDocRigo.
        /// </summary>
        public void AggiornaDatiFeDoc(Datifedocumenti itemdarec)
        {

            using (var Db = new LibreriaDBContext())
            {
                var DatiFe = new Libreria.Model.datifedocumenti();
                if (itemdarec.Id != 0)
                    DatiFe = Db.datifedocumenti.First(x => x.Id == itemdarec.Id);
                Libreria.GestioneDB.CopiaProprieta(itemdarec, DatiFe);
                if (itemdarec.Id == 0)
                    Db.datifedocumenti.Add(DatiFe);
                bool SalvaOk = Libreria.GestioneDB.Salvadati(Db);
                if (SalvaOk)
                {
                    if (DatiFe.Id == 0)
                    { //Nuovo inserimento, Non ho l'id del nuovo record quindi faccio una Remove/Save/Add/Save per farlo generare su db e aggiorno la maschera con l'id corretto
                        Db.datifedocumenti.Remove(DatiFe);
                        Db.SaveChanges();
                        Db.datifedocumenti.Add(DatiFe);
                        Db.SaveChanges();
                    }
                    itemdarec.Id = DatiFe.Id;
                }
            }
        }

        /// <summary>
        /// Same flow for a single datiferighimovimenti line. Id 0 inserts, any other Id must
        /// already exist or First throws, and after a successful save the Id is copied back to the
        /// model.
        /// </summary>
        public void AggiornaFeDocRigo(Datiferighimovimenti itemdarec)
        {

            using (var Db = new LibreriaDBContext())
            {
                var DatiFe = new Libreria.Model.datiferighimovimenti();
                if (itemdarec.Id != 0)
                    DatiFe = Db.datiferighimovimenti.First(x => x.Id == itemdarec.Id);
                Libreria.GestioneDB.CopiaProprieta(itemdarec, DatiFe);
                if (itemdarec.Id == 0)
                    Db.datiferighimovimenti.Add(DatiFe);
                bool SalvaOk = Libreria.GestioneDB.Salvadati(Db);
                if (SalvaOk)
                {
                    if (DatiFe.Id == 0)
                    { //Nuovo inserimento, Non ho l'id del nuovo record quindi faccio una Remove/Save/Add/Save per farlo generare su db e aggiorno la maschera con l'id corretto
                        Db.datiferighimovimenti.Remove(DatiFe);
                        Db.SaveChanges();
                        Db.datiferighimovimenti.Add(DatiFe);
                        Db.SaveChanges();
                    }
                    itemdarec.Id = DatiFe.Id;
                }
            }
        }        
    }


}
