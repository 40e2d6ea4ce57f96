/*
 * Reads the cash documents of one hotel structure and turns them into the application's Cassa
 * models, each with its deposits, detail lines, receipts, VAT, tourist tax and charges, then
 * returns them sorted. A single query on one context projects each document together with its
 * related rows, and a loop copies every bundle into a Cassa. Still on that context, a second pass
 * adds the VAT of the documents that deposit lines refer to, and for one licence value a third
 * pass appends receipts from those documents. After the context is closed, each document with a
 * booking gets that booking's state, and the list is ordered by date and number.
 */
using System;
using System.Data;
using System.Linq;
using System.Collections.ObjectModel;

using Microsoft.EntityFrameworkCore;

using Libreria;
using static Libreria.GestioneDB;
using Libreria.DataContext;
using Libreria.Model;


using AcquisizioneFrontOffice.Model;


namespace AcquisizioneFrontOffice.DataAccess
{
    public partial class AcquisizioneFrontOfficeProvider
    {

        /// <summary>
        /// The date window is open at the start and closed at the end: if the last accounting pass
        /// was on the 31st and DataPassaggio is the 5th, documents dated the 1st to the 5th are
        /// read, and documents of the 31st are not. RaccordoCorrente must not be null, since its
        /// structure, sectional and last-pass date are read.
        /// </summary>
        internal ObservableCollection<Cassa> LeggiCassa(Raccordihotel RaccordoCorrente, DateTime DataPassaggio)
        {

            ObservableCollection<Cassa> Lista = new ObservableCollection<Cassa>();
            Cassa Item = new Cassa();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {

                // The value is in seconds, so 1200 allows 20 minutes, because every document
                // brings several correlated subqueries.
                BRIRAFEN.Database.SetCommandTimeout(1200);

                var ListaCassa = from Tcassa in BRIRAFEN.cassa
                                 where Tcassa.IdStrutturaRicettiva == RaccordoCorrente.IdStrutturaRicettiva && (Tcassa.swDifferito == null || Tcassa.swDifferito == false)
                                 where Tcassa.CorrispettivoNonPagato == null
                                 where Tcassa.DataDocumento > RaccordoCorrente.DataUltimoPassaggioContabilita
                                 where Tcassa.DataDocumento <= DataPassaggio
                                 where Tcassa.Sezionale == RaccordoCorrente.SezionaleHotel
                                 select new
                                 {
                                     // Each row bundles the document with its child lists; each
                                     // charge is paired with its charge-point record, which is
                                     // null when none matches.
                                     cassa = Tcassa,
                                     acconti = (from Tacconti in BRIRAFEN.cassaacconti where Tacconti.IdCassa == Tcassa.Id select Tacconti).ToList(),
                                     dettaglio = (from Tdettaglio in BRIRAFEN.cassadettaglio where Tdettaglio.IdCassa == Tcassa.Id select Tdettaglio).ToList(),
                                     addebiti = (from Taddebito in BRIRAFEN.addebiti
                                                 where Taddebito.IdCassa == Tcassa.Id
                                                 select new { addebito = Taddebito, gpa = (from Tgpa in BRIRAFEN.gestionepuntiaddebito where Tgpa.Id == Taddebito.IdGestionePuntiAddebito select Tgpa).FirstOrDefault() }).ToList(),
                                     Incassi = (from Tincassi in BRIRAFEN.cassaincassi where Tincassi.IdCassa == Tcassa.Id select Tincassi).ToList(),
                                     iva = (from Tiva in BRIRAFEN.cassaiva where Tiva.IdCassa == Tcassa.Id select Tiva).ToList(),
                                     tax = (from Ttax in BRIRAFEN.cassatassasoggiorno where Ttax.IdCassa == Tcassa.Id select Ttax).ToList(),
                                     partite = (from Tpartite in BRIRAFEN.partite where Tpartite.IdCassa == Tcassa.Id select Tpartite).ToList(),
                                     datife = (from tdfe in BRIRAFEN.datife where tdfe.Id == Tcassa.IdDatiFe select tdfe).FirstOrDefault()
                                 };


                // Documents whose fiscal data carries a non-empty CodiceAutoFattura are skipped,
                // as are any children loaded with them.
                foreach (var Tcassa in ListaCassa.ToList())
                {
                    if (Tcassa.datife != null && !string.IsNullOrEmpty(Tcassa.datife.CodiceAutoFattura)) continue;


                    Item = new Cassa();

                    // The child lists are created new after this copy, so whatever the copy left
                    // in them is replaced.
                    CopiaProprieta(Tcassa.cassa, Item);

                    Item.ListaAcconti = new ObservableCollection<Cassaacconti>();
                    foreach (Libreria.Model.cassaacconti itemdet in Tcassa.acconti)
                    {
                        var item = new Cassaacconti();

                        CopiaProprieta(itemdet, item);
                        Item.ListaAcconti.Add(item);
                    }

                    Item.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                    foreach (Libreria.Model.cassadettaglio itemdet in Tcassa.dettaglio)
                    {
                        var item = new Cassadettaglio();

                        CopiaProprieta(itemdet, item);
                        Item.ListaDettaglio.Add(item);
                    }

                    Item.ListaIncassi = new ObservableCollection<Cassaincassi>();
                    foreach (Libreria.Model.cassaincassi itemdet in Tcassa.Incassi)
                    {
                        var item = new Cassaincassi();

                        CopiaProprieta(itemdet, item);
                        Item.ListaIncassi.Add(item);
                    }

                    Item.ListaIva = new ObservableCollection<Cassaiva>();
                    foreach (Libreria.Model.cassaiva itemdet in Tcassa.iva)
                    {
                        var item = new Cassaiva();

                        CopiaProprieta(itemdet, item);
                        Item.ListaIva.Add(item);
                    }
                    // Starts empty here; it is filled by the deposit-VAT pass that follows the
                    // main loop.
                    Item.ListaIvaAcconti = new ObservableCollection<Cassaiva>();

                    Item.ListaTax = new ObservableCollection<Cassatassasoggiorno>();
                    foreach (Libreria.Model.cassatassasoggiorno itemdet in Tcassa.tax)
                    {
                        var item = new Cassatassasoggiorno();

                        CopiaProprieta(itemdet, item);
                        Item.ListaTax.Add(item);
                    }

                    // Sums the amounts of the open items linked to the document; with no items the
                    // sum is 0.
                    Item.ImportoSospeso = Tcassa.partite.Sum(x => x.Importo);

                    // The booking is taken from the first charge only, so a document whose charges
                    // point to several bookings keeps just that one.
                    if (Tcassa.addebiti != null && Tcassa.addebiti.Count() != 0)
                        Item.IdPrenotazioni = Tcassa.addebiti.First().addebito.IdPrenotazioniComponenti;

                    Item.ListaAddebiti = new ObservableCollection<Addebiti>();
                    if (Tcassa.addebiti != null && Tcassa.addebiti.Count() != 0)
                    {
                        foreach (var itemdet in Tcassa.addebiti)
                        {
                            var item = new Addebiti();

                            CopiaProprieta(itemdet.addebito, item);

                            // The discount is converted with ToDecimal and set apart from the
                            // general copy.
                            item.ScontoEvidenziato = FunzioniNumeriche.ToDecimal(itemdet.addebito.ScontoEvidenziato);

                            // Pasto is set only when a charge-point record was found; otherwise it
                            // keeps whatever value the copy gave it.
                            if (itemdet.gpa != null)
                                item.Pasto = itemdet.gpa.Pasto;

                            Item.ListaAddebiti.Add(item);
                        }
                    }
                    else
                    {
                        // A document without bridator own charges reuses those of the cancelled fiscal
                        // number it refers to, when one is set.
                        if (!string.IsNullOrEmpty(Item.NumeroFiscaleAnnullato))
                            Item.ListaAddebiti = LeggiAddebitiAnnullato(Item.NumeroFiscaleAnnullato);
                    }



                    Lista.Add(Item);
                }



                // Second pass: for each deposit line (Tipo "A"), the VAT rows of the document the
                // deposit came from are copied into ListaIvaAcconti.
                foreach (var Titem in Lista)
                {
                    foreach (var itemdett in Titem.ListaDettaglio.Where(x => x.Tipo == "A"))
                    {
                        var ListaAccontiIva = from Taccontiiva in BRIRAFEN.cassadettaglio
                                              where Taccontiiva.Id == itemdett.Id
                                              select
                                              new
                                              {
                                                  // Follows detail, then deposit, then the deposit's
                                                  // own document, to reach that document's VAT rows.
                                                  cassaiva = Taccontiiva.cassaacconti.cassa.cassaiva.ToList(),


                                              };

                        foreach (var cassaiva in ListaAccontiIva.ToList())
                        {
                            foreach (var itemi in cassaiva.cassaiva)
                            {

                                Cassaiva itemistorico = new Cassaiva();


                                // When an entry with the same VAT code and Id is already present,
                                // its amounts grow instead of a second entry being added; for
                                // instance 100 and then 50 of taxable amount on the same code give
                                // one entry of 150.
                                if (Titem.ListaIvaAcconti.FirstOrDefault(x => x.CodiceIva == itemi.CodiceIva && x.Id == itemdett.Id) == null)
                                {
                                    CopiaProprieta(itemi, itemistorico);
                                    // The copied VAT row stores the deposit detail's Id in
                                    // IdCassa, which ties it to the line that produced it.
                                    itemistorico.IdCassa = itemdett.Id;
                                    Titem.ListaIvaAcconti.Add(itemistorico);
                                }
                                else
                                {

                                    itemistorico = Titem.ListaIvaAcconti.FirstOrDefault(x => x.CodiceIva == itemi.CodiceIva && x.Id == itemdett.Id);

                                    itemistorico.Imponibile = itemistorico.Imponibile + itemi.Imponibile;
                                    itemistorico.Imposta = itemistorico.Imposta + itemi.Imposta;
                                }

                            }
                        }

                    }
                }
                // Runs only when the licence value equals the one tested here.
                if (InfoGlobali.LicenzaUso == "665")
                {
                    foreach (Cassa cassa in Lista)
                    {
                        foreach (var dettaglio in cassa.ListaDettaglio.Where(x => x.Tipo == "A"))
                        {
                            // One lookup per deposit line; a line with no matching deposit record
                            // is passed over.
                            var CassaAccontitemp = BRIRAFEN.cassaacconti.FirstOrDefault(x => x.Id == dettaglio.IdCassaAcconti);
                            if (CassaAccontitemp != null)
                            {
                                // Reads every receipt of the document the deposit belongs to, each
                                // with that document's type.
                                var ListaItemp = from Tincassi in BRIRAFEN.cassaincassi
                                                 where Tincassi.IdCassa == CassaAccontitemp.IdCassa
                                                 select new
                                                 {
                                                     incasso = Tincassi,
                                                     tipodocumento = BRIRAFEN.cassa.First(x => x.Id == Tincassi.IdCassa).TipoDocumento
                                                 };

                                foreach (var itemi in ListaItemp.ToList())
                                {
                                    // Only receipts from documents of type CP or ID are appended
                                    // to the current document's receipts, so they sit next to its
                                    // own.
                                    if (itemi.tipodocumento == "CP" || itemi.tipodocumento == "ID")
                                    {
                                        var itemistorico = new Cassaincassi();
                                        CopiaProprieta(itemi.incasso, itemistorico);
                                        cassa.ListaIncassi.Add(itemistorico);
                                    }
                                }
                            }

                        }
                    }
                }

            }




            // Runs after the first context is disposed; each document with a booking opens bridator own
            // short-lived context.
            var ListaStatoIstorico = from Tstorico in Lista.ToList() select Tstorico;
            foreach (var item in ListaStatoIstorico)
            {
                // Documents with no booking keep an empty state.
                item.Stato = string.Empty;
                if (!FunzioniNumeriche.IsNullOrZero(item.IdPrenotazioni))
                {
                    using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
                    {
                        var Prenotazioni = from Tcomp in BRIRAFEN.prenotazionicomponenti
                                           where Tcomp.Id == item.IdPrenotazioni
                                           select new
                                           {
                                               Stato = Tcomp.prenotazionidettaglio.prenotazioni.Stato,

                                           };


                        // "EA" is the default when a booking id is set but no component row is
                        // found. The Count and First calls each run the query on the database.
                        item.Stato = "EA";
                        if (Prenotazioni != null && Prenotazioni.Count() > 0)
                            item.Stato = Prenotazioni.First().Stato;
                    }
                }
            }




            // Documents are ordered by date and then by number within the same date, and the
            // result is a new collection.
            var ListaOrdinata = new ObservableCollection<Cassa>((from x in Lista orderby x.DataDocumento, x.NumeroDocumento select x));
            return ListaOrdinata;

        }


    }
}
