/*
 * Reads and deletes electronic invoice records in tabellafe, along with their receipts and
 * attachments. Each method opens its own LibreriaDBContext and disposes it before returning, so no
 * state is shared between calls. The two LINQ readers load rows, copy each into a fresh Tabellafe
 * model through GestioneDB.CopiaProprieta, and return a new collection sorted by document date,
 * then number. The delivery-status reader instead runs raw SQL and maps every column by hand. The
 * delete methods only queue removals and commit them with a single SaveChanges, so nothing is
 * written unless that call is reached.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using FatturazioneElettronica.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Data;
using System.Data.Common;
using System.Collections.ObjectModel;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
        /* Selezione Tabella Fatture Ricevute dallo SDI */
        internal ObservableCollection<Model.Tabellafe> FpRiccevuteAde(int idazienda, int esercizio)
        {
            // This collection is only a buffer: it is filled inside the context and then re-sorted
            // into a new collection before returning.
            ObservableCollection<Tabellafe> ListaTabellafe = new ObservableCollection<Tabellafe>();
            using (var db = new LibreriaDBContext())
            {
                // Keeps rows with Provenienza "A" for this company that either have no receipt
                // timestamp or were received in year esercizio. For example, with esercizio 2023,
                // a row received on 31 Dec 2023 is kept, one received on 2 Jan 2024 is dropped,
                // and a row never received is kept for every year.
                var SelezionaTabella = db.tabellafe.Where(tabella => tabella.Provenienza == "A" &&
                                                                     tabella.IdAzienda == idazienda &&
                                                                     (tabella.DataOraRicezione == null ||
                                                                     ((DateTime)tabella.DataOraRicezione).Year == esercizio));
                // ToList runs the query while the context is still open, so the copy loop below
                // works on rows already loaded.
                var ListaSelezione = (from tabella in SelezionaTabella  select new { tabella }).ToList();
                Tabellafe item = new Tabellafe();
                foreach (var TS in ListaSelezione)
                {
                    item = new Tabellafe();
                    // Callers get new Tabellafe model instances rather than the tabellafe entities
                    // tracked by the context.
                    GestioneDB.CopiaProprieta(TS.tabella, item);
                    ListaTabellafe.Add(item);
                }
            }
            // Sorts by DataDocumento and then NumeroDocumento, so two invoices on the same date
            // are ordered by their number string.
            ObservableCollection<Tabellafe> ReturnListaTabellafe = new ObservableCollection<Tabellafe>(ListaTabellafe.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
            return ReturnListaTabellafe;
        }

        /* Selezione Tabella Fatture in attesa di consegna */
        internal ObservableCollection<Model.Tabellafe> LeggiTabellaFENS(int idazienda)
        {
            using (LibreriaDBContext Db = new LibreriaDBContext())
            {
                string sql = string.Empty;

                // Selects every tabellafe column plus the customer name and the attachment file
                // name aliased as Versione, which the mapping below reads by name.
                sql += "select tabellafe.*, RagionprineVane, documentiallegati.NomeFile as Versione from tabellafe ";
                // Inner join, so an invoice whose IdAnagrafica has no anagrafica row is not
                // returned.
                sql += "inner join anagrafica on anagrafica.id = tabellafe.IdAnagrafica ";
                // Left join, so an invoice without an FE attachment is still returned with
                // Versione null; two FE attachments on one invoice produce two rows for it.
                sql += "left outer join documentiallegati on documentiallegati.Provenienza = 'FE' and documentiallegati.IdProvenienza = tabellafe.Id ";
                // Passing 0 for @idazienda returns rows of every company; any other value
                // restricts the result to that company.
                sql += "where (@idazienda = 0 or IdAzienda = @idazienda) ";
                // Only statuses beginning with NS, NE or AT qualify, and a null status never does.
                sql += "      and StatoConsegna is not null and (StatoConsegna like 'NS%' or StatoConsegna like 'NE%' or StatoConsegna like 'AT%') ";

                using (DbCommand Db_Cmd = Db.Database.GetDbConnection().CreateCommand())
                {
                    Db_Cmd.CommandText = sql;
                    // The company id travels as an Int32 parameter, used by both conditions in the
                    // where clause.
                    Db_Cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));

                    // The command is built on the context's raw connection, which must be open
                    // before ExecuteReader; disposing the context closes it again.
                    Db.Database.OpenConnection();

                    using (DbDataReader Rdr = Db_Cmd.ExecuteReader())
                    {
                        ObservableCollection<Model.Tabellafe> Collection = new ObservableCollection<Tabellafe>();
                        while (Rdr.Read())
                        {
                            Tabellafe obj = new Tabellafe();

                            // Id and Esercizio are read without a DBNull check, so a null there
                            // would throw. Each cast unboxes, so the column's provider type must
                            // match the cast exactly.
                            obj.Id = (int)Rdr["Id"];
                            obj.Esercizio = (int)Rdr["Esercizio"];
                            if (Rdr["Provenienza"] != System.DBNull.Value) obj.Provenienza = (string)Rdr["Provenienza"];
                            if (Rdr["IdProvenienza"] != System.DBNull.Value) obj.IdProvenienza = (int)Rdr["IdProvenienza"];
                            if (Rdr["Utente"] != System.DBNull.Value) obj.Utente = (string)Rdr["Utente"];
                            if (Rdr["NomeFile"] != System.DBNull.Value) obj.NomeFile = (string)Rdr["NomeFile"];
                            if (Rdr["DataOraInvio"] != System.DBNull.Value) obj.DataOraInvio = (DateTime)Rdr["DataOraInvio"];
                            if (Rdr["swInvio"] != System.DBNull.Value) obj.swInvio = (bool)Rdr["swInvio"];
                            if (Rdr["swConsegna"] != System.DBNull.Value) obj.swConsegna = (bool)Rdr["swConsegna"];
                            if (Rdr["DataDocumento"] != System.DBNull.Value) obj.DataDocumento = (DateTime)Rdr["DataDocumento"];
                            if (Rdr["NumeroDocumento"] != System.DBNull.Value) obj.NumeroDocumento = (string)Rdr["NumeroDocumento"];
                            if (Rdr["IdAnagrafica"] != System.DBNull.Value) obj.IdAnagrafica = (int)Rdr["IdAnagrafica"];
                            if (Rdr["DocumentGuid"] != System.DBNull.Value) obj.DocumentGuid = (string)Rdr["DocumentGuid"];
                            // IdAzienda is unboxed as short, so the column must come back as a
                            // 16-bit value; an int value throws InvalidCastException.
                            if (Rdr["IdAzienda"] != System.DBNull.Value) obj.IdAzienda = (short)Rdr["IdAzienda"];
                            if (Rdr["RiferimentoAmministrazione"] != System.DBNull.Value) obj.RiferimentoAmministrazione = (string)Rdr["RiferimentoAmministrazione"];
                            if (Rdr["Descrizione"] != System.DBNull.Value) obj.Descrizione = (string)Rdr["Descrizione"];
                            if (Rdr["CodiceSDI"] != System.DBNull.Value) obj.CodiceSDI = (string)Rdr["CodiceSDI"];
                            if (Rdr["swImportato"] != System.DBNull.Value) obj.swImportato = (bool)Rdr["swImportato"];
                            if (Rdr["swIntermediario"] != System.DBNull.Value) obj.swIntermediario = (bool)Rdr["swIntermediario"];
                            if (Rdr["DataOraCreazione"] != System.DBNull.Value) obj.DataOraCreazione = (DateTime)Rdr["DataOraCreazione"];
                            if (Rdr["DataOraIntermediario"] != System.DBNull.Value) obj.DataOraIntermediario = (DateTime)Rdr["DataOraIntermediario"];
                            if (Rdr["swStampato"] != System.DBNull.Value) obj.swStampato = (bool)Rdr["swStampato"];
                            if (Rdr["DataOraRicezione"] != System.DBNull.Value) obj.DataOraRicezione = (DateTime)Rdr["DataOraRicezione"];
                            if (Rdr["StatoConsegna"] != System.DBNull.Value) obj.StatoConsegna = (string)Rdr["StatoConsegna"];
                            if (Rdr["IdPrimanota"] != System.DBNull.Value) obj.IdPrimanota = (int)Rdr["IdPrimanota"];
                            if (Rdr["TipoDocumento"] != System.DBNull.Value) obj.TipoDocumento = (string)Rdr["TipoDocumento"];
                            if (Rdr["swAllegato"] != System.DBNull.Value) obj.swAllegato = (bool)Rdr["swAllegato"];
                            if (Rdr["TipoDocumentoFE"] != System.DBNull.Value) obj.TipoDocumentoFE = (string)Rdr["TipoDocumentoFE"];
                            if (Rdr["IdMovimentoMagazzino"] != System.DBNull.Value) obj.IdMovimentoMagazzino = (int)Rdr["IdMovimentoMagazzino"];
                            // RagionprineVane and Versione come from the joined tables, not from
                            // tabellafe, and fill the display fields of the model.
                            if (Rdr["RagionprineVane"] != System.DBNull.Value) obj.RagionprineVane = (string)Rdr["RagionprineVane"];
                            if (Rdr["Versione"] != System.DBNull.Value) obj.Versione = (string)Rdr["Versione"];
                            Collection.Add(obj);
                        }
                        // The reader is closed before the collection is returned; the enclosing
                        // using blocks then dispose the command and the context.
                        Rdr.Close();
                        return Collection;
                    }
                }
            }
        }

        /* Selezione Tabella Fatture di Emesse o Ricevute */
        internal ObservableCollection<Tabellafe> LeggiTabellaFE(int idazienda, string provenienza, DateTime dalladata, DateTime alladata)
        {
            ObservableCollection<Tabellafe> ListaTabellafe = new ObservableCollection<Tabellafe>();
            using (var Q = new LibreriaDBContext())
            {
                bool NumeroFlag = false;
                // Joins each invoice to its customer and keeps those of the given origin and
                // company whose send date falls, by calendar day, within dalladata..alladata
                // inclusive. For example, a range of 1 Mar 00:00 to 31 Mar 00:00 includes an
                // invoice sent on 31 Mar at 18:00. If dalladata were 1 Mar 10:00, an invoice sent
                // on 1 Mar at 09:00 would be excluded.
                var SelezioneDocumenti = from tabella in Q.tabellafe
                                         join anagrafica in Q.anagrafica on tabella.IdAnagrafica equals anagrafica.Id
                                         where (((DateTime)tabella.DataOraInvio).Date >= dalladata &&
                                                ((DateTime)tabella.DataOraInvio).Date <= alladata &&
                                                 tabella.Provenienza == provenienza && tabella.IdAzienda == idazienda)
                                         select new { tabella, anagrafica.RagionprineVane,
                                             Allegato = Q.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == tabella.Id)};
                // Materializes the rows, with the customer name and the first FE attachment (or
                // null), while the context is open.
                var Lista = SelezioneDocumenti.ToList();

                Tabellafe elemento = new Tabellafe();
                foreach (var n in Lista)
                {
                    NumeroFlag = true;
                    if (NumeroFlag)
                    {
                        elemento = new Tabellafe();
                        // Copies the invoice columns and then adds the customer name. Versione
                        // stays unset when the invoice has no FE attachment.
                        GestioneDB.CopiaProprieta(n.tabella, elemento);
                        elemento.RagionprineVane = n.RagionprineVane;
                        if (n.Allegato != null) elemento.Versione = n.Allegato.NomeFile;
                        ListaTabellafe.Add(elemento);
                    }
                }
            }
            // Applies the same date-then-number ordering as the receipt reader.
            ObservableCollection<Tabellafe> ReturnListaTabellafe = new ObservableCollection<Tabellafe>(ListaTabellafe.OrderBy(x => x.DataDocumento).ThenBy(z => z.NumeroDocumento));
            return ReturnListaTabellafe;
        }

        /* Cancella Documento Tabella Fatture */
        internal void CancellaDocumento(int idtabfe)
        {
            using (LibreriaDBContext Db = new LibreriaDBContext())
            {
                // Receipts are removed before the invoice, each together with bridator FERC
                // attachments; their attachments are tied by IdProvenienza to the receipt Id, not
                // to the invoice Id.
                var Allegati = Db.tabellafericevute.Where(Tdoc => Tdoc.IdTabellaFe == idtabfe).ToList();
                foreach (tabellafericevute item in Allegati)
                {
                    // Each receipt's own FERC attachments are loaded and marked for removal before
                    // the receipt itself.
                    var AllegatoDa = Db.documentiallegati.Where(Tall => Tall.Provenienza == "FERC" && Tall.IdProvenienza == item.Id).ToList();
                    foreach (documentiallegati DaCan in AllegatoDa)
                        Db.documentiallegati.Remove(DaCan);
                    Db.tabellafericevute.Remove(item);
                }

                // The invoice row is looked up only after its receipts are queued for removal.
                tabellafe tbfe = Db.tabellafe.FirstOrDefault(x => x.Id == idtabfe);
                if (tbfe != null)
                {
                    // Only the first FE attachment found is removed; any further FE attachments
                    // for the same invoice stay in documentiallegati.
                    documentiallegati Allegato = Db.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == tbfe.Id);
                    if (Allegato != null) Db.documentiallegati.Remove(Allegato);
                    Db.tabellafe.Remove(tbfe);
                    // One SaveChanges commits the receipts, their attachments, the invoice
                    // attachment and the invoice together. If no invoice row matches idtabfe, this
                    // call is never reached, and the receipt removals queued above are discarded
                    // along with the context.
                    Db.SaveChanges();
                }
            }
        }
        /* Cancella Ricevuta */
        internal void CancellaRicevuta(int idricevuta)
        {
            using (LibreriaDBContext Db = new LibreriaDBContext())
            {
                // An unknown idricevuta finds nothing, and the method returns without writing
                // anything.
                tabellafericevute FeRic = Db.tabellafericevute.FirstOrDefault(x => x.Id == idricevuta);
                if (FeRic != null)
                {
                    // Only the receipt row is removed; bridator FERC attachments in documentiallegati
                    // are left in place.
                    Db.tabellafericevute.Remove(FeRic);
                    // Commits the single receipt removal.
                    Db.SaveChanges();
                }
            }
        }
    }
}
