/*
 * Reads and updates reservation and template data through two database contexts, and renders
 * stay-summary PDFs. Email templates live in the system context's formule table as Base64 text.
 * CaricaTipiEmail lists the TCP templates for a licence, either from the local table alone or
 * after syncing it with the activation web service. CaricaEmail then decodes one chosen template
 * into its XML layout and optional HTML body. Reservation records and till receipts are read or
 * stamped through LibreriaDBContext, each method opening and disposing its own context.
 */
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.DataAccess;
using System.Xml.Linq;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using System.Threading.Tasks;
using Microsoft.EntityFrameworkCore;
using Planning.DataAccess;
using LibreriaHotel;
using System.Collections.Generic;
using System.Xml;
using System.Net.Http;
using Prenotazioni;
using System.Security.Policy;
using Planning.Model;
using LibreriaStampe;
using Prenotazioni.Stampe;
using Document = MigraDoc.DocumentObjectModel.Document;
using MigraDoc.Rendering;
using Newtonsoft.Json.Linq;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Stamps the reservation's confirmation-sent time with the local clock; an unknown id
        /// changes nothing and raises no error.
        /// </summary>
        internal void AggiornaDataInvioEmail(int idprenotazione)
        {
            using (var dbContext = new LibreriaDBContext())
            {
                var p = dbContext.prenotazioni.FirstOrDefault(x => x.Id == idprenotazione);

                if (p != null)
                {
                    p.DataOraInvioConferma = DateTime.Now;
                    dbContext.SaveChanges();

                }
            }
        }

        internal XDocument CaricaEmail(int idformula, out string corpohtml)
        {
            corpohtml = null;
            XDocument xdoc = null;

            using (var dbContext = new LibreriaSystemContext())
            {

                // First throws if no template has this id, so callers must pass an id from a list
                // such as CaricaTipiEmail's.
                var formule = dbContext.formule.First(x => x.Id == idformula);
                // FileAllegato must hold Base64 text of an XML document: bad Base64 or bad XML
                // throws here or at Load.
                var utf = System.Convert.FromBase64String(formule.FileAllegato);
                var memorystream = new MemoryStream(utf);
                xdoc = XDocument.Load(memorystream);

                // The secondary file is optional; when it is empty or null, corpohtml stays null
                // and only the XML layout is returned.
                if (!string.IsNullOrEmpty(formule.FileSecondario))
                {
                    utf = System.Convert.FromBase64String(formule.FileSecondario);
                    memorystream = new MemoryStream(utf);
                    memorystream.Position = 0;
                    var sr = new StreamReader(memorystream);
                    // The decoded bytes are read as text by StreamReader, which detects a
                    // byte-order mark and otherwise reads UTF-8.
                    corpohtml = sr.ReadToEnd();
                    sr.Close();
                }
            }

            return xdoc;
        }
        internal ObservableCollection<Tabelle> CaricaTipiEmail()
        {
            var licenzauso = System.Convert.ToInt32(InfoGlobali.LicenzaUso);

            // In debug mode the licence is replaced with 9999 before the check below and the query
            // use it.
            if (InfoGlobali.ModalitaDebug)
                licenzauso = 9999;

            if (InfoGlobali.ModalitaDebug && licenzauso != 9999)
                return CaricaTipiEmail(licenzauso);
            else
            {
                var Results = new ObservableCollection<Tabelle>();

                Results.Clear();

                using (var dbContext = new LibreriaSystemContext())
                {
                    // Keeps TCP templates whose LicenzaUso matches the licence or is null, so
                    // templates with no licence appear for every licence.
                    foreach (var item in dbContext.formule.Where(x => (x.Tipo == "TCP" && (x.LicenzaUso == null || x.LicenzaUso == licenzauso))))
                    {
                        var tabelle = new Tabelle();
                        tabelle.Id = item.Id;
                        tabelle.Codice = item.Nome;
                        Results.Add(tabelle);

                    }
                }

                // The list is returned sorted by Codice, which holds the template name.
                var ResultsOrdered = new ObservableCollection<Tabelle>(Results.OrderBy(o => o.Codice));

                return ResultsOrdered;
            }
        }
        /// <summary>
        /// Syncs the local template table with the web service for the given licence and returns
        /// the local ids, so later calls such as CaricaEmail read the local copy.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaTipiEmail(int licenzauso)
        {
            var Results = new ObservableCollection<Tabelle>();

            Results.Clear();

            var ws = EndPoints.CreaIstanzaWSAttivazioni();

            // Every formula the service returns for the licence is listed here, though only TCP
            // ones are used below.
            var FormuleWeb = new List<DatiFormule>(ws.GetFormule(licenzauso)); 

            using (var dbContext = new LibreriaSystemContext())
            {
                foreach (var itemformulaweb in FormuleWeb.Where(x => (x.Tipo == "TCP")))
                {
                    // A local row matches on type, name and licence: a web LicenzaUso of 5 matches
                    // only local rows with 5, and a null one matches only local rows whose licence
                    // is also null.
                    var formulanuovoformato = dbContext.formule.FirstOrDefault(x => x.Tipo == itemformulaweb.Tipo &&
                                                                               x.Nome == itemformulaweb.Nome &&
                                                                                ((itemformulaweb.LicenzaUso != null && x.LicenzaUso == itemformulaweb.LicenzaUso) ||
                                                                                 itemformulaweb.LicenzaUso == null && x.LicenzaUso == null));
                    if (formulanuovoformato == null)
                    {
                        //il formato è nuovo lo aggiungo
                        var dati = ws.GetDatiFormula(itemformulaweb.Id);

                        formulanuovoformato = new formule();
                        formulanuovoformato.Tipo = dati.Tipo;
                        formulanuovoformato.Nome = dati.Nome;
                        formulanuovoformato.Data = dati.Data;
                        formulanuovoformato.FileAllegato = dati.FileAllegato;
                        formulanuovoformato.FileSecondario = dati.FileSecondario;
                        formulanuovoformato.LicenzaUso = dati.LicenzaUso;

                        dbContext.formule.Add(formulanuovoformato);
                        // Each new template is saved on bridator own so it gets bridator database Id before
                        // that Id is copied into the result below.
                        dbContext.SaveChanges();
                    }
                    else
                    {
                        //Le date sono diverse verifico quale è piu recente
                        if (formulanuovoformato.Data < itemformulaweb.Data)
                        {
                            //la formula caricata è più vecchia di quella sul server
                            //aggiorno quella in locale

                            var dati = ws.GetDatiFormula(itemformulaweb.Id);

                            // Only the date and the two files are refreshed; type, name and
                            // licence already match, and the update runs only when the server's
                            // date is later than the local one.
                            formulanuovoformato.Data = dati.Data;
                            formulanuovoformato.FileAllegato = dati.FileAllegato;
                            formulanuovoformato.FileSecondario = dati.FileSecondario;
                            dbContext.SaveChanges();
                        }
                    }

                    var tabelle = new Tabelle();
                    // The result always carries the local database Id, not the web service Id,
                    // since CaricaEmail looks templates up locally.
                    tabelle.Id = formulanuovoformato.Id;
                    tabelle.Codice = formulanuovoformato.Nome;
                    Results.Add(tabelle);
                }
            }

            var ResultsOrdered = new ObservableCollection<Tabelle>(Results.OrderBy(o => o.Codice));

            return ResultsOrdered;
        }

        internal Cassaincassi GetIncassiCaparra(int idcassa)
        {
            var incassi = new Cassaincassi();

            using (var dbContext = new LibreriaDBContext())
            {
                // Takes the first receipt recorded for the till id; when none exists, the empty
                // Cassaincassi created above is returned instead of null.
                var incasso = dbContext.cassaincassi.FirstOrDefault(x => x.IdCassa == idcassa);

                if (incasso != null)
                {
                    // Property values are copied from the database entity into the separate model
                    // object, so the returned object is not tied to the disposed context.
                    Libreria.GestioneDB.CopiaProprieta<cassaincassi, Cassaincassi>(incasso, incassi);
                }
            }

            return incassi;
        }

        /// <summary>
        /// For each reservation in the model, builds the stay-summary print data, renders it with
        /// the summary layout into a PDF and saves it under a fixed name in the download folder.
        /// </summary>
        public async Task VerificaStoricoPrenotazioni(PrenotazioniVVM model)
        {
            foreach (var item in model.ListaPrenotazioni)
            {
                var htmlstoricoprenotazioni = string.Empty;

                var modelstampa = GetDatiStampaRiepilogoSoggiorno(item.Id, 1813);

                // A reservation with no print data is skipped with no file written.
                if (modelstampa != null)
                {
                    var xdocstampaprenotazioni = GetFoglioRiepilogoSoggiorno();

                    if (xdocstampaprenotazioni != null)
                    {
                        //prendo l'xml document del riepilogo soggiorno
                        var storico = htmlstoricoprenotazioni;
                        var xdoc = xdocstampaprenotazioni;

                        string xml = xdoc.ToString();
                        var TSReader = new StringReader(xml);
                        var XmLReader = XmlReader.Create(TSReader);
                        var reflection = new Reflection();
                        var documento = new Document();
                        var DatiStampa = modelstampa;
                        var GestioneStampa = new GestioneStampe();

                        // The history HTML passed to the layout is the empty string set at the
                        // start of the loop.
                        DatiStampa.storicoprenotazionihtml = storico;

                        // The layout XML, read through XmlReader, is parsed with the print data
                        // into documento, which the PDF renderer then takes.
                        GestioneStampa.ParseXml(XmLReader, documento, DatiStampa, reflection, InfoGlobali.PathDownload);

                        var Imagerenderer = new PdfDocumentRenderer();
                        Imagerenderer.Document = documento;
                        Imagerenderer.RenderDocument();

                        // Every reservation writes to the same stspt.pdf, so after the loop only
                        // the last rendered one remains.
                        var namefile =  Libreria.InfoGlobali.PathDownload + "\\" + "stspt.pdf";
                        
                        // Any earlier file with this name is deleted first, so the save replaces
                        // it.
                        if (File.Exists(namefile))
                            File.Delete(namefile);

                        Imagerenderer.PdfDocument.Save(namefile);
                    }
                }

                // In debug mode the loop stops after the first reservation, rendered or not.
                if (Libreria.InfoGlobali.ModalitaDebug)
                    break;
            }
        }



    }
}
