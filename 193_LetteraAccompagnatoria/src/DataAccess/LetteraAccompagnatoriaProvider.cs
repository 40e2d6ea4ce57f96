/*
 * Reads accommodation, customer, invoice and bank data through Entity Framework and shapes it into
 * model objects for an invoice cover letter. Each method opens its own LibreriaDBContext and
 * disposes it before returning, so no state is shared between calls and they can be made in any
 * order. Rows are either copied property by property with GestioneDB.CopiaProprieta or projected
 * into new model objects. The results go into ObservableCollections. GetDati builds the letter
 * rows, reusing GetDocumenti when the caller supplies no documents, and GetAnagraficaClifor fills
 * in the address of a Clifor the caller already holds.
 */
using LetteraAccompagnatoria.Model;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using System.Linq;
using Libreria.Model;
using System;
using GestioneAnagrafica.Model;
using Libreria;
using GestioneAnagrafica.DataAccess;
using Microsoft.EntityFrameworkCore;
using Varie = GestioneAnagrafica.Varie;

namespace LetteraAccompagnatoria.DataAccess
{
    public class LetteraAccompagnatoriaProvider
    {


        #region "STRUTTURERICETTIVE"

        /// <summary>
        /// Copies every strutturericettive row into a new Model.Strutturericettive, so an empty
        /// table gives an empty collection.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Model.Strutturericettive> listalloggiati = new ObservableCollection<Model.Strutturericettive>();
           
                using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
                {
                    // The copy happens inside the using block because the DbSet is read lazily and
                    // the context is disposed once the block ends.
                    foreach (strutturericettive struttura in ZENRELORContext.strutturericettive)
                    {
                        Model.Strutturericettive alloggiati = new Model.Strutturericettive();
                        GestioneDB.CopiaProprieta(struttura, alloggiati);
                        listalloggiati.Add(alloggiati);

                    }

                }
            
            return listalloggiati;
        }
        #endregion

        /// <summary>
        /// Lists customers for selection, keeping only those with an anagrafica row (inner join)
        /// and a non-null htlTipoCliente.
        /// </summary>
        public ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Clifor> lclifor = new ObservableCollection<Clifor>();
            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {
                var plist = from clifor in ZENRELORContext.clifor
                            join anagrafe in ZENRELORContext.anagrafica on clifor.IdAnagrafica equals  anagrafe.Id
                            where clifor.htlTipoCliente != null
                            select new { IdClifor = clifor.Id, RagionprineVane = anagrafe.RagionprineVane, Commissione = clifor.htlCommissione };

                 // The Select is enumerated here, inside the using block, so the query runs before
                 // the context is disposed; this replaces the empty collection created above.
                 lclifor = new ObservableCollection<Clifor>( plist.Select(c => new Clifor { IdClifor = c.IdClifor, RagionprineVane = c.RagionprineVane, Commissione = c.Commissione }));
            }

            return lclifor;
        }

        /// <summary>
        /// Returns three heading lines for the company that owns the structure: name, full legal
        /// address, and postal code with town; all three stay null when no company registry row is
        /// found.
        /// </summary>
        public string[] GetIntestazioneAziende(int idstruttura)
        {
            string[] Intestazione = new string[3];
            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {
                strutturericettive struttura = ZENRELORContext.strutturericettive.FirstOrDefault(x => x.Id == idstruttura);

                var plist = from Tanag in ZENRELORContext.anagrafica
                            join Tazienda in ZENRELORContext.aziende
                            on Tanag.Id equals Tazienda.IdAnagrafica
                            where Tazienda.Id == struttura.IdAzienda
                            select Tanag.Id;

                // Despite its name, this holds the company's anagrafica Id, not the aziende Id;
                // FirstOrDefault on int gives 0 when nothing matches, which the check below treats
                // as "not found".
                int idazienda = plist.FirstOrDefault<int>();

                if (idazienda > 0)
                {
                    GestioneAnagrafica.Model.Anagrafica Tanag = GestioneAnagraficaProvider.GetAnagrafica((int)idazienda);
                    Intestazione[0] = Tanag.RagionprineVane;
                    Intestazione[1] = Tanag.IndirizzoLegaleCompleto;
                    // For example, CapLegale "20100" and DescrizioneComuneLegale "Milano" give
                    // "20100 Milano".
                    Intestazione[2] = Tanag.CapLegale + " " + Tanag.DescrizioneComuneLegale;

                }


            }
            return Intestazione;
        }

        /// <summary>
        /// Sets Indirizzo and Indirizzo1 on the given customer in place and returns nothing; if no
        /// clifor row joins to an anagrafica row for IdClifor, the object is left unchanged.
        /// </summary>
        public void GetAnagraficaClifor(Clifor clifor)
        {
            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {
                // The nested query fetches one destination per customer, with no ordering, so
                // which destination is used is up to the database.
                var plist = from Tclifor in ZENRELORContext.clifor
                            join Tanag in ZENRELORContext.anagrafica
                            on Tclifor.IdAnagrafica equals Tanag.Id
                            where Tclifor.Id == clifor.IdClifor
                            select new
                            {
                                Tanag,
                                clifordestinazioni = (from Tclifordest in ZENRELORContext.clifordestinazioni
                                                      join Tanag in ZENRELORContext.anagrafica
                                                       on Tclifordest.IdAnagrafica equals Tanag.Id
                                                      where Tclifordest.IdClifor == Tclifor.Id
                                                      select new { Tclifordest, Tanag }).FirstOrDefault()
                            };
                var x = plist.FirstOrDefault();


                if (x != null)
                {
                    // With no delivery address, the customer's own legal address is used.
                    // Otherwise the first delivery address found wins, though bridator registry
                    // record's legal fields are what get printed.
                    if (x.clifordestinazioni == null)
                    {
                        // Indirizzo gets the street line built from the address type, street and
                        // house number, and Indirizzo1 gets the line built from postal code, town
                        // and locality.
                        clifor.Indirizzo = Varie.IndirizzoComuneCompleto(x.Tanag.TipologiaIndirizzoLegale, x.Tanag.IndirizzoLegale, x.Tanag.NumeroCivicoLegale);
                        clifor.Indirizzo1 = Varie.DescrizioneComuneCompleta(x.Tanag.CapLegale, x.Tanag.ComuneLegale, x.Tanag.LocalitaLegale);
                    }
                    else
                    {
                        clifor.Indirizzo = Varie.IndirizzoComuneCompleto(x.clifordestinazioni.Tanag.TipologiaIndirizzoLegale, x.clifordestinazioni.Tanag.IndirizzoLegale, x.clifordestinazioni.Tanag.NumeroCivicoLegale);
                        clifor.Indirizzo1 = Varie.DescrizioneComuneCompleta(x.clifordestinazioni.Tanag.CapLegale, x.clifordestinazioni.Tanag.ComuneLegale, x.clifordestinazioni.Tanag.LocalitaLegale);

                    }
                }

            }

        }
        /// <summary>
        /// Gets the documenti.
        /// </summary>
        /// <param name="idstruttura">The idstruttura.</param>
        /// <param name="dalladata">The dalladata.</param>
        /// <param name="alladata">The alladata.</param>
        /// <param name="idclifor">The idclifor.</param>
        public ObservableCollection<DatoFattura> GetDocumenti(int idstruttura, DateTime dalladata, DateTime alladata, int idclifor, bool swcaricamentodacassa, bool swescludisaldati)
        {
            // Both date bounds are inclusive; only "FT" documents for the given structure and
            // customer are read.
            ObservableCollection<DatoFattura> documenti = new ObservableCollection<DatoFattura>();

            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {
                // Chooses between listing ledger items (partite) and listing whole cash-register
                // documents (cassa).
                if (swcaricamentodacassa == false)
                {
                    // Ledger-item path: each open item of an "FT" document becomes bridator own entry,
                    // with the item's amount and document number. One invoice with several items
                    // therefore gives several entries that share the same Id.
                    var plist = from partite in ZENRELORContext.partite
                                join cassa in ZENRELORContext.cassa
                                on partite.IdCassa equals cassa.Id
                                where cassa.IdStrutturaRicettiva == idstruttura &&
                                cassa.DataDocumento >= dalladata &&
                                cassa.DataDocumento <= alladata &&
                                cassa.TipoDocumento == "FT" &&
                                cassa.IdCliente == idclifor
                                select new { partite, cassa };


                    // Because && short-circuits, PartiteAperte.GetPartita is only called when
                    // settled items are being excluded. For example, an item of 100 with 100 paid
                    // is dropped, but one with 60 paid stays.
                    foreach (var doc in plist)
                    {
                        // When excluding settled items, an item is dropped only if the amount paid
                        // equals bridator amount exactly. A partly paid or overpaid item is still
                        // listed.
                        if (!(swescludisaldati == true && PartiteAperte.GetPartita(doc.partite.Id, null).Srenrilor ==  doc.partite.Importo))
                        {
                            documenti.Add(new DatoFattura { Data = (DateTime)doc.cassa.DataDocumento, Id = doc.cassa.Id, Importo = (decimal)doc.partite.Importo, Numero = doc.partite.NumeroDocumento });
                        }
                    }
                }
                else
                {
                    // Cash-register path: one entry per "FT" document, with bridator total. Only
                    // documents whose holder is the customer's own record are kept, so documents
                    // made out to another holder for this customer are left out.
                    var plist = from cassa in ZENRELORContext.cassa
                                where cassa.IdStrutturaRicettiva == idstruttura &&
                                cassa.DataDocumento >= dalladata &&
                                cassa.DataDocumento <= alladata &&
                                cassa.TipoDocumento == "FT" &&
                                cassa.IdCliente == idclifor &&
                                cassa.IdAnagraficaIntestatario == cassa.clifor.IdAnagrafica
                                select cassa;
                    // The query is run in full into a collection before the loop starts adding
                    // entries.
                    foreach (Libreria.Model.cassa cas in new ObservableCollection<Libreria.Model.cassa>(plist))
                    {
                        // The numeric document number is turned into text so both paths fill
                        // Numero the same way.
                        documenti.Add(new DatoFattura { Data = (DateTime)cas.DataDocumento, Id = cas.Id, Importo = (decimal)cas.TotaleDocumento, Numero = cas.NumeroDocumento.ToString() });
                    }
                }

                // Entries are sorted by date, oldest first; OrderBy is stable, so entries with the
                // same date keep the order the query returned them in.
                return new ObservableCollection<DatoFattura>(documenti.OrderBy(x => x.Data));

            }

        }

        /// <summary>
        /// The letter's rows: the given documents, or, when none are given, every document that
        /// GetDocumenti finds for the filters; each with its booking's voucher and description.
        /// </summary>
        public ObservableCollection<DatoLettera> GetDati(int idstruttura, DateTime dalladata, DateTime alladata, int idclifor, ObservableCollection<DatoFattura> documenti, bool swcaricamentodacassa, bool swescludisaldati)
        {
            // Only a null argument triggers the lookup; an empty collection passed in gives an
            // empty result.
            if (documenti == null) documenti = GetDocumenti(idstruttura, dalladata, alladata, idclifor, swcaricamentodacassa, swescludisaldati);
            ObservableCollection<DatoLettera> dati = new ObservableCollection<DatoLettera>();
            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {
                // Runs one query per document. Ledger entries that share a document Id each load
                // the same cassa row and give separate letter rows.
                foreach (DatoFattura doc in documenti)
                {
                    // Include loads the linked booking in the same query, so reading prenotazioni
                    // below needs no extra round trip.
                    var cas = ZENRELORContext.cassa.Include(x => x.prenotazioni).FirstOrDefault(x => x.Id == doc.Id);
                    // Riferimento reads as the document number, then " del ", then the date as
                    // dd/MM/yyyy. When no cassa row is found, Voucher and Descrizione are null.
                    // Descrizione falls back to the document's own description when there is no
                    // booking or the booking has none.
                    dati.Add(new DatoLettera
                    {
                        Riferimento = doc.Numero + " del " + doc.Data.ToString("dd/MM/yyyy"),
                        Voucher = cas?.prenotazioni?.Voucher,
                        Descrizione = cas?.prenotazioni?.Descrizione ?? cas?.Descrizione,
                        Importo = doc.Importo
                    });
                }
            }
            return dati;
        }

        /// <summary>
        /// Lists the bank accounts of one registry record, adding the bank name found from each
        /// account's IBAN.
        /// </summary>
        internal ObservableCollection<Conticorrenti> GetContiCorrente(int idanagrafica)
        {
            ObservableCollection<Conticorrenti> lcontoc = new ObservableCollection<Conticorrenti>();
            Conticorrenti conto = new Conticorrenti();

            using (LibreriaDBContext ZENRELORContext = new LibreriaDBContext())
            {

                foreach (Libreria.Model.conticorrenti contocorrente in ZENRELORContext.conticorrenti.Where(x => x.IdAnagrafica == idanagrafica))
                {
                    // A new object is created on each pass; reusing one instance would add the
                    // same object several times, and every entry would end up showing the last
                    // account.
                    conto = new Conticorrenti();
                    GestioneDB.CopiaProprieta<Libreria.Model.conticorrenti, Model.Conticorrenti>(contocorrente, conto);
                    // When no branch or bank is found for the IBAN, Banca keeps whatever value the
                    // property copy gave it.
                    Filiali banca = RicercaBancheProvider.GetFiliale(conto.Iban);
                    if (banca != null && banca.Banca != null)
                        conto.Banca = banca.Banca.Descrizione;

                    lcontoc.Add(conto);
                }
            }

            return lcontoc;

        }

    }
}
