/*
 * Reads and writes electronic-invoice data through a new LibreriaDBContext opened inside each
 * method, so nothing is shared between calls. Database entities are moved into fresh model
 * objects, and back, with GestioneDB.CopiaProprieta. The save methods go through
 * GestioneDB.Salvadati, and after a successful save an entity whose Id is still 0 is removed,
 * saved, re-added and saved again before its Id goes back to the caller. Lookups return an empty
 * object, null or a default when nothing matches, and the two document lookups replace Versione
 * with the name of a matching "FE" attachment.
 */
using FatturazioneElettronica.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.Model;
using LibreriaMagazzino.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using static Libreria.GestioneDB;

namespace FatturazioneElettronica.DataAccess
{
    public partial class FatturazioneElettronicaProvider
    {
        /// <summary>
        /// Loads one header with bridator documents and each document's lines in a single query. An
        /// unknown id returns an empty Datife with ListaDocumenti left unset, since the loop never
        /// runs.
        /// </summary>
        internal Datife LeggiDatiFe(int iddatife)
        {
            Datife datife = new();
            using (LibreriaDBContext BRIRAFEN = new())
            {
                // The nested projection fetches the header, its documents and each document's
                // lines together, with the inner ToList calls turning the child sets into lists
                // inside each result.
                var query = from Tfe in BRIRAFEN.datife
                            where Tfe.Id == iddatife
                            select new
                            {
                                fe = Tfe,
                                documenti = (from Tdoc in BRIRAFEN.datifedocumenti
                                             where Tdoc.IdDatiFE == Tfe.Id
                                             select new
                                             {
                                                 documento = Tdoc,
                                                 righi = (from Trighi in BRIRAFEN.datiferighimovimenti
                                                          where Trighi.IdDatiFeDocumenti == Tdoc.Id
                                                          select Trighi).ToList()
                                             }).ToList()

                            };

                // The results are materialized while the context is still open; the loops below
                // only read these in-memory lists.
                var ag = query.ToList();

                // If several headers matched, each would overwrite datife's properties and replace
                // ListaDocumenti, so only the last header's documents would remain.
                foreach (var fe in ag)
                {
                    GestioneDB.CopiaProprieta(fe.fe, datife);
                    datife.ListaDocumenti = new ObservableCollection<Datifedocumenti>();

                    foreach (var doc in fe.documenti)
                    {
                        // Each document and line becomes a new model object filled from its
                        // entity, so the caller never holds the entities of this short-lived
                        // context.
                        Datifedocumenti docppal = new();
                        GestioneDB.CopiaProprieta(doc.documento, docppal);
                        docppal.ListaRighi = new ObservableCollection<Datiferighimovimenti>();

                        foreach (var righi in doc.righi)
                        {
                            Datiferighimovimenti rigo = new();
                            GestioneDB.CopiaProprieta(righi, rigo);
                            docppal.ListaRighi.Add(rigo);
                        }
                        datife.ListaDocumenti.Add(docppal);
                    }
                }

            }
            return datife;
        }

        /// <summary>
        /// Inserts when Id is 0 and updates otherwise; for a non-zero Id, First throws when no row
        /// has that Id, and nothing is saved.
        /// </summary>
        public void AggiornaDatiFe(Datife itemdarec)
        {
            using LibreriaDBContext BRIRAFEN = new();
            datife rec = new();
            if (itemdarec.Id != 0)
            {
                rec = BRIRAFEN.datife.First(x => x.Id == itemdarec.Id);
            }

            // For an update the caller's values overwrite the tracked entity, so Salvadati writes
            // only what changed; for an insert they fill the new entity.
            GestioneDB.CopiaProprieta(itemdarec, rec);

            if (itemdarec.Id == 0)
            {
                _ = BRIRAFEN.datife.Add(rec);
            }

            // The new Id is written back to the caller only when Salvadati reports success. On
            // failure itemdarec keeps bridator old Id.
            bool aggcoda = GestioneDB.Salvadati(BRIRAFEN);
            if (aggcoda)
            {
                // When the save succeeded but no Id was generated, the entity is removed and
                // re-added, with a direct SaveChanges after each step, before the Id is read back.
                if (rec.Id == 0)
                {
                    _ = BRIRAFEN.datife.Remove(rec);
                    _ = BRIRAFEN.SaveChanges();
                    _ = BRIRAFEN.datife.Add(rec);
                    _ = BRIRAFEN.SaveChanges();
                }
                itemdarec.Id = rec.Id;
            }
        }

        /// <summary>
        /// Same insert-or-update steps as AggiornaDatiFe, applied to a document row; the caller's
        /// Id changes only when Salvadati reports success.
        /// </summary>
        public void AggiornaDatiFeDoc(Datifedocumenti itemdarec)
        {
            using LibreriaDBContext BRIRAFEN = new();
            datifedocumenti rec = new();
            if (itemdarec.Id != 0)
            {
                rec = BRIRAFEN.datifedocumenti.First(x => x.Id == itemdarec.Id);
            }

            GestioneDB.CopiaProprieta(itemdarec, rec);

            if (itemdarec.Id == 0)
            {
                _ = BRIRAFEN.datifedocumenti.Add(rec);
            }

            bool aggcoda = GestioneDB.Salvadati(BRIRAFEN);
            if (aggcoda)
            {
                if (rec.Id == 0)
                {
                    _ = BRIRAFEN.datifedocumenti.Remove(rec);
                    _ = BRIRAFEN.SaveChanges();
                    _ = BRIRAFEN.datifedocumenti.Add(rec);
                    _ = BRIRAFEN.SaveChanges();
                }
                itemdarec.Id = rec.Id;
            }

        }

        public void CancellaFeDoc(Datifedocumenti itemdacanc)
        {
            using LibreriaDBContext BRIRAFEN = new();
            // The row is looked up by the caller's Id, so only the key of itemdacanc matters and
            // its other values are ignored.
            datifedocumenti rec = BRIRAFEN.datifedocumenti.FirstOrDefault(z => z.Id == itemdacanc.Id);

            _ = BRIRAFEN.datifedocumenti.Remove(rec);
            // The Salvadati result is discarded, so the caller gets no signal when the delete is
            // not saved.
            _ = GestioneDB.Salvadati(BRIRAFEN);
        }

        /// <summary>
        /// Maps an origin code to its source table: "M" reads movimentimagazzino and "H" reads
        /// cassa, each by IdProvenienza. Any other code, or a missing row, returns null. For
        /// example ("H", 12) returns the IdDatiFe of cassa row 12, which may itself be null.
        /// </summary>
        public int? LeggiIdDatiFE(string provenienza, int IdProvenienza)
        {
            int? primanota = null;
            using (LibreriaDBContext BRIRAFEN = new())
            {
                switch (provenienza)
                {
                    case "M":
                        movimentimagazzino rec = BRIRAFEN.movimentimagazzino.FirstOrDefault(x => x.Id == IdProvenienza);
                        if (rec != null)
                        {
                            primanota = rec.IdDatiFe;
                        }
                        break;
                    case "H":
                        cassa reccas = BRIRAFEN.cassa.FirstOrDefault(x => x.Id == IdProvenienza);
                        if (reccas != null)
                        {
                            primanota = reccas.IdDatiFe;
                        }
                        break;
                    default:
                        break;
                }
            }
            return primanota;
        }

        /// <summary>
        /// The certificate is matched by company, document number and date only; idanagrafica is
        /// used just to fetch TipoCassaPrevidenza. With no match an empty Certificazioni is
        /// returned.
        /// </summary>
        public Certificazioni LeggiCertificazione(int idazienda, string nrdocumento, DateTime datadocumento, int idanagrafica)
        {
            Certificazioni cert = new Certificazioni();

            using LibreriaDBContext BRIRAFEN = new LibreriaDBContext();
            certificazioni rec = BRIRAFEN.certificazioni.FirstOrDefault(x => x.IdAzienda == idazienda
                            && x.NumeroDocumento == nrdocumento && x.DataDocumento == datadocumento);

            if (rec != null)
            {
                GestioneDB.CopiaProprieta(rec, cert);

                anagraficadati770 recana = BRIRAFEN.anagraficadati770.FirstOrDefault(x => x.IdAnagrafica == idanagrafica);

                cert.TipoCassaPrevidenza = recana.TipoCassaPrevidenza;
            }

            return cert;
        }

        /// <summary>
        /// Finds a sales-side document, excluding Provenienza "A", in two steps: first by company,
        /// date and number, then by company, year, number and FE document type. A document saved
        /// with another date but the same year, number and type is still found by the second step.
        /// Returns null when neither step matches.
        /// </summary>
        internal Tabellafe ctrDocumento(short idAzienda, DateTime dataDocumento, string numeroDocumento, int esercizio, string tipoDocumentoFE)
        {
            Tabellafe tabellafe = null;

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var tabfe = BRIRAFEN.tabellafe.FirstOrDefault(x => x.IdAzienda == idAzienda 
                        && x.DataDocumento == dataDocumento && x.NumeroDocumento == numeroDocumento
                        && x.Provenienza != "A");
                if (tabfe != null)
                {
                    tabellafe = new Tabellafe();
                    GestioneDB.CopiaProprieta(tabfe, tabellafe);
                }
            }

            // The fallback query runs only when the date-based lookup found nothing.
            if (tabellafe == null)
            {
                using LibreriaDBContext BRIRAFEN = new LibreriaDBContext();
                var tabfe = BRIRAFEN.tabellafe.FirstOrDefault(x => x.IdAzienda == idAzienda
                        && x.Esercizio == esercizio && x.NumeroDocumento == numeroDocumento
                        && x.TipoDocumentoFE == tipoDocumentoFE
                        && x.Provenienza != "A");
                if (tabfe != null)
                {
                    tabellafe = new Tabellafe();
                    GestioneDB.CopiaProprieta(tabfe, tabellafe);
                }
            }

            // When an attachment with Provenienza "FE" exists, bridator file name replaces Versione on
            // the returned copy.
            if (tabellafe != null)
            {
                using LibreriaDBContext BRIRAFEN = new LibreriaDBContext();
                {
                    // Attachments are linked through IdProvenienza to the Id of the tabellafe row
                    // that was found.
                    var rec = BRIRAFEN.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == tabellafe.Id);
                    if (rec != null)
                    {
                        tabellafe.Versione = rec.NomeFile;
                    }
                }
            }

            return tabellafe;
        }

        /// <summary>
        /// Purchase-side counterpart of ctrDocumento: only rows with Provenienza "A" are matched,
        /// the supplier id is part of the key, and there is no fallback by year. Returns null when
        /// nothing matches.
        /// </summary>
        internal Tabellafe ctrDocumentoAcquisto(short idAzienda, int? idanagrafica, DateTime dataDocumento, string numeroDocumento)
        {
            Tabellafe tabellafe = null;

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var tabfe = BRIRAFEN.tabellafe.FirstOrDefault(x => x.IdAzienda == idAzienda && x.IdAnagrafica == idanagrafica
                        && x.DataDocumento == dataDocumento && x.NumeroDocumento == numeroDocumento
                        && x.Provenienza == "A");
                if (tabfe != null)
                {
                    tabellafe = new Tabellafe();
                    GestioneDB.CopiaProprieta(tabfe, tabellafe);
                }
            }

            if (tabellafe != null)
            {
                using LibreriaDBContext BRIRAFEN = new LibreriaDBContext();
                {
                    // Same "FE" attachment lookup as in ctrDocumento, keyed on the Id of the
                    // purchase document.
                    var rec = BRIRAFEN.documentiallegati.FirstOrDefault(x => x.Provenienza == "FE" && x.IdProvenienza == tabellafe.Id);
                    if (rec != null)
                    {
                        tabellafe.Versione = rec.NomeFile;
                    }
                }
            }

            return tabellafe;
        }

        /// <summary>
        /// Receipts are copied first, and then each one gets bridator JSON from the "FERC" attachment
        /// that shares bridator Id. Receipts without an attachment keep FileJson unchanged.
        /// </summary>
        internal ObservableCollection<Tabellafericevute> GetRicevute(int idfe)
        {
            ObservableCollection<Tabellafericevute> ricezionelist = new();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The first context only copies the receipts; attachments are read in a second
                // pass with their own context.
                foreach (tabellafericevute rec in BRIRAFEN.tabellafericevute.Where(x => x.IdTabellaFe == idfe))
                {
                    Tabellafericevute rect = new();
                    GestioneDB.CopiaProprieta(rec, rect);
                    ricezionelist.Add(rect);
                }
            }

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (Tabellafericevute ricevuta in ricezionelist)
                {
                    // One attachment query is sent per receipt, so the number of round trips grows
                    // with the number of receipts.
                    var rec = BRIRAFEN.documentiallegati.FirstOrDefault(x => x.Provenienza == "FERC" && x.IdProvenienza == ricevuta.Id);
                    if (rec != null)
                    {
                        ricevuta.FileJson=rec.FileAllegato;
                    }
                }
            }

            // Receipts come back as a new collection ordered by DataScarico, oldest first; the
            // order of the database read does not carry over.
            ObservableCollection<Tabellafericevute> t = new(ricezionelist.OrderBy(x => x.DataScarico));

            return t;
        }
    }
}
