/*
 * Reads company, activity, VAT-section, collection and credit-note data from the database and
 * returns detached copies, mostly in ObservableCollections ready for binding. Each method creates
 * and disposes its own LibreriaDBContext, so calls share no state and can run in any order. Entity
 * queries copy rows into new model objects, either with GestioneDB.CopiaProprieta or field by
 * field. LeggiIncassi and LeggiAnnoNC instead run parameterized SQL on the context's connection
 * and map reader columns by name.
 */
using System;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using QuadraIvaCassa.Model;
using System.Collections.ObjectModel;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;

namespace QuadraIvaCassa.DataAccess
{
    public class QuadraIvaCassaProvider
    {
        public QuadraIvaCassaProvider()
        {

        }

        /// <summary>
        /// The query wraps each matching row in an anonymous object, and the loop copies only the
        /// first one. If no row matches, the object keeps its defaults, so the registry lookup
        /// below runs with IdAnagrafica 0.
        /// </summary>
        internal Aziende LeggiAzienda(int idazienda)
        {
            Aziende azienda = new Aziende();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var query = (from x in db.aziende where x.Id == idazienda select x).Select(Tazi => new { azienda = Tazi }).ToList();
                foreach (var p in query)
                {
                    GestioneDB.CopiaProprieta(p.azienda, azienda);
                    break;
                }
            }

            // Read after the context is closed, so the registry lookup opens bridator own connection.
            azienda.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(azienda.IdAnagrafica);
            azienda.RagionprineVane = azienda.Anagrafica.RagionprineVane;

            return azienda;
        }

        /// <summary>
        /// Builds the list for the company in InfoGlobali.IdAziendaCorrente, headed by a
        /// placeholder whose Descrizione is "Tutte le attività" and whose Id stays 0.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> Attivita = new ObservableCollection<Aziendeattivita>();

            Aziendeattivita attivitaelemento = new Aziendeattivita();
            attivitaelemento.Descrizione = "Tutte le attività";

            Attivita.Add(attivitaelemento);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                
                // Include loads each activity's yearly rows in the same query, so the nested loop
                // can read them before the context is disposed. A null swAttivitaNoContabile
                // counts as accounting; only true excludes the activity.
                var query = (from x in db.aziendeattivita.Include("aziendeattivitadatiannuali")
                             where x.IdAziende == InfoGlobali.IdAziendaCorrente && (x.swAttivitaNoContabile == null || x.swAttivitaNoContabile == false)
                             select x).ToList();

                foreach (var p in query)
                {
                    // A fresh instance is needed on each pass; reusing the variable would
                    // overwrite the placeholder already in the list.
                    attivitaelemento = new Aziendeattivita();
                    attivitaelemento.Id = p.Id;
                    attivitaelemento.Codice = p.Codice;
                    attivitaelemento.Descrizione = p.Descrizione;
                    attivitaelemento.DataInizioAttivita = p.DataInizioAttivita;
                    attivitaelemento.DataFineAttivita = p.DataFineAttivita;
                    attivitaelemento.Atecofin2007 = p.Atecofin2007;
                    attivitaelemento.DescrizioneAttivita2007 = p.DescrizioneAttivita2007;
                    attivitaelemento.Atecofin2025 = p.Atecofin2025;
                    attivitaelemento.DescrizioneAttivita2025 = p.DescrizioneAttivita2025;
                    attivitaelemento.IdSede = p.IdSede;

                    // Yearly rows are copied into new objects, so ListaEsercizi holds nothing from
                    // the disposed context.
                    attivitaelemento.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>();
                    foreach(var esercizio in p.aziendeattivitadatiannuali)
                    {
                        Aziendeattivitadatiannuali pp = new Aziendeattivitadatiannuali();
                        GestioneDB.CopiaProprieta(esercizio, pp);
                        attivitaelemento.ListaEsercizi.Add(pp);
                    }   

                    Attivita.Add(attivitaelemento);

                }
            }

            // With one accounting activity A the list is [placeholder, A], and removing index 0
            // leaves [A]. With none, only the placeholder is returned. With three, all four
            // entries are kept.
            if (Attivita.Count() == 2)
                Attivita.RemoveAt(0);

            return Attivita;
        }

        /// <summary>
        /// Returns every row of sezionaliiva with no company filter, each copied into a new
        /// Sezionaliiva while the context is open.
        /// </summary>
        internal ObservableCollection<Sezionaliiva> GetSezionaliIva()
        {
            ObservableCollection<Sezionaliiva> sezionali = new ObservableCollection<Sezionaliiva>();
            Sezionaliiva sezionale = new Sezionaliiva();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {                
                foreach (var x in db.sezionaliiva)
                {
                    sezionale = new Sezionaliiva();
                    GestioneDB.CopiaProprieta(x, sezionale);
                    sezionali.Add(sezionale);
                }
                
            }
            return sezionali;
        }

        /// <summary>
        /// idincasso is compared with IdPrimaNotaConti. Each match is followed through its
        /// instalment and its partite row to the prima nota entry that supplies the protocol.
        /// </summary>
        public ObservableCollection<Incassi> LeggiIncassi(int idincasso)
        {
            ObservableCollection<Incassi> incassi = new ObservableCollection<Incassi>();
            string SQL = "select partite.NumeroDocumento, partite.DataDocumento, partiteincassi.Importo, primanota.ProtocolloIva from partiteincassi ";
            SQL += "inner join partitescadenze on partitescadenze.id = partiteincassi.IdScadenza ";
            SQL += "inner join partite on partite.id = partitescadenze.IdPartite ";
            SQL += "inner join primanota on primanota.id = partite.IdPrimaNota ";
            SQL += "where IdPrimaNotaConti = @idincasso ";

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SQL;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idincasso", idincasso, System.Data.DbType.Int32));

                    // The command was created on the raw connection, which must be open before
                    // ExecuteReader; the timeout below allows 600 seconds.
                    db.Database.OpenConnection();
                    cmd.CommandTimeout = 600;

                    using (var rdr = cmd.ExecuteReader())
                    {
                        while (rdr.Read())
                        {
                            Incassi incasso = new Incassi();
                            // These two columns are cast without a DBNull check, so a null throws.
                            // When the guarded columns are null, Protocollo stays null and Importo
                            // stays 0; Esercizio is never set and stays 0.
                            incasso.NumeroDocumento = (string)rdr["NumeroDocumento"];
                            incasso.DataDocumento = (DateTime)rdr["DataDocumento"];

                            if (rdr["ProtocolloIva"] != DBNull.Value) incasso.Protocollo = (int?)rdr["ProtocolloIva"];
                            if (rdr["Importo"] != DBNull.Value) incasso.Importo = (decimal)rdr["Importo"];

                            incassi.Add(incasso);
                        }
                        rdr.Close();
                    }
                }
            }
            return incassi;
        }

        /// <summary>
        /// Lists the invoices that the credit note entry idpn settled, one row per settled
        /// instalment, with the part of the note set against each invoice.
        /// </summary>
        public ObservableCollection<NoteCredito> LeggiAnnoNC(int idpn)
        {
            // Rows are reached from the settlement side: partiteincassi links to the note's
            // primanotaconti line and its primanota header, and to each invoice's instalment and
            // partite row.
            ObservableCollection<NoteCredito> note = new ObservableCollection<NoteCredito>();
            string SQL = "select primanota.DataDocumento, primanota.NumeroDocumento, primanota.TotaleRegistrazione, partite.DataDocumento as DataFattura, partite.NumeroDocumento as NumeroFattura, partiteincassi.Importo from partiteincassi ";
            SQL += "inner join primanotaconti on primanotaconti.id = partiteincassi.IdPrimaNotaConti ";
            SQL += "inner join primanota on primanota.id = primanotaconti.IdPrimaNota ";
            SQL += "inner join partitescadenze on partitescadenze.id = partiteincassi.IdScadenza ";
            SQL += "inner join partite on partite.id = partitescadenze.IdPartite ";
            SQL += "where primanotaconti.IdPrimaNota = @idpn ";

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SQL;
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idpn", idpn, System.Data.DbType.Int32));
                    db.Database.OpenConnection();
                    cmd.CommandTimeout = 600;

                    using (var rdr = cmd.ExecuteReader())
                    {
                        while (rdr.Read())
                        {
                            NoteCredito nc = new NoteCredito();
                            // Note fields repeat on every row. A note of 100 set against invoices
                            // for 60 and 40 gives two rows, both with ImportoNC 100, and
                            // ImportoFatturaNC 60 and 40.
                            nc.IdPn = idpn;
                            if (rdr["DataDocumento"] != DBNull.Value) nc.DataDocumento = (DateTime)rdr["DataDocumento"];
                            if (rdr["NumeroDocumento"] != DBNull.Value) nc.NumeroDocumento = (string)rdr["NumeroDocumento"];
                            if (rdr["TotaleRegistrazione"] != DBNull.Value) nc.ImportoNC = (decimal)rdr["TotaleRegistrazione"];
                            // Invoice date, number and amount are cast unguarded, so a null there
                            // throws; only the note's own columns are checked.
                            nc.DataFattura = (DateTime)rdr["DataFattura"];
                            nc.NumeroFattura = (string)rdr["NumeroFattura"];
                            nc.ImportoFatturaNC = (decimal)rdr["Importo"];
                            note.Add(nc);
                        }
                        rdr.Close();
                    }
                }
            }
            return note;
        }
    }
}
