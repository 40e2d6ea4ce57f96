/*
 * Attaches an electronic invoice or receipt file to a record, checks sent invoices against the
 * portal for rows it no longer returns, and downloads the receipts of the current document again.
 * CreaAllegato deserializes the XML first and then reads FormatoXml and VersioneXml to choose
 * which import object to store as JSON. ControlloDuplicati and RiscaricaRicevute both take the
 * yearly portal settings from ListaFEAnno by FE.Id and fiscal year. They then query the portal
 * through RicercaDocumento or ListaRicevute, using the company VAT number and the test flag. All
 * storage goes through provider.
 */
using Controlli;
using FatturazioneElettronica.ClasseFE12;
using FatturazioneElettronica.ClasseFE121;
using FatturazioneElettronica.ClasseFE122;
using FatturazioneElettronica.ClasseFE123;
using FatturazioneElettronica.ClasseFES10;
using FatturazioneElettronica.ClasseFES101;
using FatturazioneElettronica.ClasseFES102;
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using Newtonsoft.Json;
using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Windows;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Builds an attachment row tied to record idfe of origin tipo and saves it; filexml is a
        /// file path, read as XML for FE and as plain text for FERC.
        /// </summary>
        internal void CreaAllegato(int idfe, string tipo, string filexml)
        {
            Documentiallegati a = new Documentiallegati();
            a.Provenienza = tipo;
            a.IdProvenienza = idfe;
            if (tipo == "FE")
            {
                // Runs before the switches below, which then read FormatoXml and VersioneXml to
                // choose which import object to serialize.
                DeserializeFE(filexml);
                // A format other than ORD or SEM, or a version not listed, leaves FileAllegato
                // unset, while NomeFile still receives the version string.
                switch (FormatoXml)
                {
                    case "ORD":
                        switch (VersioneXml)
                        {
                            case "v1.2":
                                a.FileAllegato = JsonConvert.SerializeObject(Fe12Import);
                                break;
                            case "v1.2.1":
                                a.FileAllegato = JsonConvert.SerializeObject(Fe121Import);
                                break;
                            case "v1.2.2":
                                a.FileAllegato = JsonConvert.SerializeObject(Fe122Import);
                                break;
                            case "v1.2.3":
                                a.FileAllegato = JsonConvert.SerializeObject(Fe123Import);
                                break;
                        };
                        break;
                    case "SEM":
                        switch (VersioneXml)
                        {
                            case "v1.0":
                                a.FileAllegato = JsonConvert.SerializeObject(Fes10Import);
                                break;
                            case "v1.0.1":
                                a.FileAllegato = JsonConvert.SerializeObject(Fes101Import);
                                break;
                            case "v1.0.2":
                                a.FileAllegato = JsonConvert.SerializeObject(Fes102Import);
                                break;
                        };
                        break;
                };
                a.NomeFile = VersioneXml;
            };
            if (tipo == "FERC")
                a.FileAllegato = JsonConvert.SerializeObject(File.ReadAllText(filexml));
            // Runs for any tipo; a tipo other than FE or FERC saves only Provenienza and
            // IdProvenienza.
            provider.AggiornaAllegato(a);
        }

        internal void ControlloDuplicati()
        {
            /* Funzione utilizzata per controllare e se necessario cancellare le fatture che sono state inviate erroneamente
             * più di 1 volta. Attenzione, si deve utilizzare in caso di emergenza solo quando si è certi di ciò che si fa! */
            int contarimoz = 0;
            foreach (var item in ListaTabellaFE)
            {
                if (!string.IsNullOrEmpty(item.DocumentGuid))
                {
                    // Portal settings are chosen per row by its fiscal year, so invoices of
                    // different years are checked with each year's credentials.
                    var a = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == item.Esercizio);
                    this.DatiDocumentoFE = RicercaDocumento(a.Portale, a.Username, a.PasswordSito, a.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, item.DocumentGuid);
                    // A null result means the portal returned no document for that guid; the row
                    // is counted whether or not the user then deletes it.
                    if (this.DatiDocumentoFE == null)
                    {
                        contarimoz += 1;
                        // The dialog defaults to No, so only an explicit Yes deletes the row.
                        if (MessageBox.Show("Ft. n. " + item.NumeroDocumento + " del " + item.DataDocumento.ToShortDateString(),
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error,
                        MessageBoxResult.No) == MessageBoxResult.Yes)
                        {
                            provider.CancellaDocumento(item.Id);
                        }
                    }
                }
            }
            // Shows the count of rows not found, not the count deleted; for example, 3 not found
            // and 1 deleted reports 3.
            MessageBox.Show("Fine controllo - " + contarimoz.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void RiscaricaRicevute(bool swvisualizza)
        {
            // FEAnno is reloaded only when it is missing or belongs to another year, so repeated
            // calls for documents of the same year reuse it.
            if (FEAnno == null || FEAnno.Esercizio != DocumentoTabFe.Esercizio) FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == DocumentoTabFe.Esercizio);
            string numdocumento = DocumentoTabFe.NumeroDocumento; 
            // For portal EI and documents coming from accounting (Provenienza C), the number sent
            // to the portal is the foreign invoice number on the journal entry; if no entry is
            // found (Id 0), the document number stays.
            if (FEAnno.Portale == "EI" && DocumentoTabFe.Provenienza == "C")
            {
                Primanota ptn = MovimentiContabili.GetPN(DocumentoTabFe.IdProvenienza);
                if (ptn.Id != 0) numdocumento = ptn.NumeroFEEstero;
            }
            ObservableCollection<DatiRicevuta> listaricevute = ListaRicevute(FEAnno.Portale, FEAnno.Username, FEAnno.PasswordSito, FEAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, DocumentoTabFe.DocumentGuid, false, DocumentoTabFe.DataDocumento,
                numdocumento);
            //2021 Controllo anche le ricevute già scaricate
            ObservableCollection<Tabellafericevute> listatabricevute = provider.GetRicevute(DocumentoTabFe.Id);
            var ultimoscaricodata = new DateTime?();
            if (listatabricevute != null && listatabricevute.Count() != 0) ultimoscaricodata = listatabricevute.OrderByDescending(x => x.DataScarico).First().DataScarico;
            if (listaricevute != null)
            {
                // Each receipt returned by the portal is handed to ScaricoRicevuta together with
                // the current document.
                foreach (var item in listaricevute)
                {
                    ScaricoRicevuta(DocumentoTabFe, item);
                }
            }
            // Lets callers refresh the management view after the download or skip it.
            if (swvisualizza) VisualizzaGestione();
        }
    }
}
