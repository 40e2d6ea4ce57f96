/*
 * Works on the electronic-invoicing view model for the current company. It finds the company's FE
 * configuration and latest fiscal year, loads or prefills the licence registration data, checks it
 * and sends it through WSFE, and resends rejected documents by narrowing the send filters to one
 * document before calling InvioDocumenti. It also builds the side panel, whose buttons reset the
 * shared filter properties and switch page, and it routes each portal operation by a short portal
 * code to a per-portal method. State is shared through properties such as AziendaCorrente, FE,
 * FEAnno, ListaFEAnno and the date and number filters. SelezioneUtenteFE must have set FE before
 * RichiamoGestione, RichiamoInvio, RichiamoRicevi or ReinvioScartateImportate run, because each of
 * them reads FE without a null check.
 */
#region using

using FatturazioneElettronica.Model;
using System;
using System.IO;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using LibreriaMagazzino;
using LibreriaWS;
using LibreriaWS.WSAttivazioni;
using LibreriaHotel.DataAccess;
using FatturazioneElettronica.DataAccess;
using LibreriaPaghe;
using Settoriattivita = FatturazioneElettronica.Model.Settoriattivita;

#endregion

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Picks the FE configuration whose Id equals AziendaCorrente.FEIdFE and then the year row
        /// of that configuration with the highest Esercizio. For example, with rows for 2022, 2023
        /// and 2024 it selects 2024. When no configuration matches, FE and FEAnno are both null.
        /// </summary>
        internal void SelezioneUtenteFE()
        {
            // FEAnno is cleared first, so a failed match cannot leave it pointing at a year row
            // found on an earlier call.
            FEAnno = null;
            FE = (from x in ListaFE where x.Id == AziendaCorrente.FEIdFE select x).FirstOrDefault();
            if (FE != null)
            {
                // The rows are sorted by Esercizio in ascending order and LastOrDefault takes the
                // end, so the latest year wins. The result is null when the configuration has no
                // year rows.
                FEAnno = (from x in ListaFEAnno
                    orderby x.Esercizio
                    where x.IdFE == FE.Id
                    select x).LastOrDefault();
            }
        }

        /// <summary>
        /// Saves AziendaCorrente through the shared provider, which is the same provider the other
        /// methods here use for reads and writes.
        /// </summary>
        internal void AggiornaAzienda()
        {
            provider.AggiornaAzienda(AziendaCorrente);
        }

        /// <summary>
        /// Asks the web service for the registration data stored under this licence and company.
        /// When nothing comes back, it builds a new record filled from the company's own registry
        /// data, so the user only has to complete the gaps before InviaDatiAnagrafici checks it.
        /// </summary>
        internal void LeggiDatiAnagraficiAzienda()
        {
            DatiAnagraficiLicenza = WSFE.LeggiDatiClienteFE(LicenzaUsoFE, AziendaCorrente.Id);
            if (DatiAnagraficiLicenza == null)
            {
                DatiAnagraficiLicenza = new DatiClienteFE();
                // The licence number is stored as an integer converted from LicenzaUsoFE, next to
                // the company Id. Together they identify the record in the lookup above.
                DatiAnagraficiLicenza.LicenzaUso = Convert.ToInt32(LicenzaUsoFE);
                DatiAnagraficiLicenza.IdAzienda = AziendaCorrente.Id;
                DatiAnagraficiLicenza.RagionprineVane = AziendaCorrente.DatiAnagrafici.RagionprineVane;
                DatiAnagraficiLicenza.PartitaIva = AziendaCorrente.DatiAnagrafici.PartitaIva;
                DatiAnagraficiLicenza.CodiceFiscale = AziendaCorrente.DatiAnagrafici.CodiceFiscale;
                DatiAnagraficiLicenza.Indirizzo = AziendaCorrente.DatiAnagrafici.Indirizzo;
                // The Trim call sits behind the empty check, so a null Cap never reaches it. An
                // empty or null Cap leaves CAP unset, and the send check then asks for it.
                if (!string.IsNullOrEmpty(AziendaCorrente.DatiAnagrafici.Cap))
                    DatiAnagraficiLicenza.CAP = AziendaCorrente.DatiAnagrafici.Cap.Trim();

                DatiAnagraficiLicenza.Localita = AziendaCorrente.DatiAnagrafici.Localita;
                // The Provincia field is filled from CodiceAuto in the company registry data.
                DatiAnagraficiLicenza.Provincia = AziendaCorrente.DatiAnagrafici.CodiceAuto;
                DatiAnagraficiLicenza.EmailPec = AziendaCorrente.DatiAnagrafici.EmailPec;
                DatiAnagraficiLicenza.Email = AziendaCorrente.DatiAnagrafici.Email;
                // When GetRappresentante returns null, all six representative and contact fields
                // stay empty. InviaDatiAnagrafici will then refuse to send until the user fills
                // the name and phone of the representative and the name and email of the contact.
                CarichprineVani carichprineVani = provider.GetRappresentante(AziendaCorrente.Id);
                if (carichprineVani != null)
                {
                    DatiAnagraficiLicenza.CognomeNomeRappresentante = carichprineVani.DatiAnagrafici.RagionprineVane;
                    DatiAnagraficiLicenza.TelefonoRappresentante = carichprineVani.DatiAnagrafici.Telefono;
                    DatiAnagraficiLicenza.EmailRappresentante = carichprineVani.DatiAnagrafici.Email;
                    // The same person's name, phone and email fill both the representative fields
                    // and the contact fields.
                    DatiAnagraficiLicenza.CognomeNomeReferente = carichprineVani.DatiAnagrafici.RagionprineVane;
                    DatiAnagraficiLicenza.TelefonoReferente = carichprineVani.DatiAnagrafici.Telefono;
                    DatiAnagraficiLicenza.EmailReferente = carichprineVani.DatiAnagrafici.Email;
                }
            }
        }

        /// <summary>
        /// Checks the required fields in a fixed order and stops at the first gap with an error box
        /// naming it. Nothing is sent until every check passes, so the user fixes one field per
        /// attempt. The email of the representative, the phone of the contact and the plain Email
        /// are never checked.
        /// </summary>
        internal void InviaDatiAnagrafici()
        {
            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.RagionprineVane))
            {
                MessageBox.Show("Inserire ragione sociale", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            // Either identifier is enough. For example, an empty PartitaIva with a filled
            // CodiceFiscale passes, and the error appears only when both are empty.
            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.PartitaIva) &&
                string.IsNullOrEmpty(DatiAnagraficiLicenza.CodiceFiscale))
            {
                MessageBox.Show("Inserire Partita IVA o Codice fiscale", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.Indirizzo))
            {
                MessageBox.Show("Inserire indirizzo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.CAP))
            {
                MessageBox.Show("Inserire CAP", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.Localita))
            {
                MessageBox.Show("Inserire localita", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.Provincia))
            {
                MessageBox.Show("Inserire provincia", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.EmailPec))
            {
                MessageBox.Show("Inserire Email pec", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.CognomeNomeRappresentante))
            {
                MessageBox.Show("Inserire Cognome/nome rappresentante", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.TelefonoRappresentante))
            {
                MessageBox.Show("Inserire telefono rappresentante", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.CognomeNomeReferente))
            {
                MessageBox.Show("Inserire Cognome/nome referente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            if (string.IsNullOrEmpty(DatiAnagraficiLicenza.EmailReferente))
            {
                MessageBox.Show("Inserire email referente", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Error);
                return;
            }

            // PutDatiClienteFE returns an integer, and any non-zero value counts as success. On
            // success the local record's Id is set to 0 and a confirmation is shown. A zero result
            // ends the method without any message.
            int risultato = WSFE.PutDatiClienteFE(DatiAnagraficiLicenza);
            if (risultato != 0)
            {
                DatiAnagraficiLicenza.Id = 0;
                MessageBox.Show("Invio effettuato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK,
                    MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Resends one rejected document by narrowing every send filter to it and then running the
        /// normal send path. The date range becomes the document date, the number range a single
        /// number, TipoDocumenti is set to "R" and the account filter is cleared. The item's
        /// Provenienza code is mapped to the filter code: M to MAG, H to HTL, P to PAR and C to
        /// CON.
        /// </summary>
        internal void ReinvioScartate(Tabellafe item)
        {
            Provenienza = item.Provenienza;
            DallaData = item.DataDocumento;
            AllaData = item.DataDocumento;
            TipoDocumenti = "R";
            IdAccountFiltro = null;
            switch (item.Provenienza)
            {
                // A "when" guard that tests for "!= true" matches both false and null, so only
                // items with swImportato set to true reach the next case.
                case "M" when item.swImportato != true:
                    Provenienza = "MAG";
                    // The number filter takes the value returned by VarieMagazzino.EstraiNumero
                    // for the document number, cast to int.
                    DalNumero = (int)VarieMagazzino.EstraiNumero(item.NumeroDocumento);
                    break;
                // Imported documents are resent from their stored XML by ReinvioScartateImportate.
                // After it returns, the lines below the switch still run, with Provenienza left at
                // the raw item value and DalNumero unchanged.
                case "M":
                    ReinvioScartateImportate(item);
                    break;
                case "H":
                {
                    Provenienza = "HTL";
                    CassaHotelProvider cassaHotelProvider = new();
                    // For hotel documents the number comes from the till record loaded by
                    // IdProvenienza, not from the item's NumeroDocumento.
                    LibreriaHotel.Model.Cassa cassaHotel = cassaHotelProvider.CaricaDatiCassa(item.IdProvenienza);
                    DalNumero = cassaHotel.NumeroDocumento;
                    break;
                }
                case "P":
                    Provenienza = "PAR";
                    DalNumero = Convert.ToInt32(item.NumeroDocumento);
                    break;
                case "C":
                {
                    Provenienza = "CON";
                    // For accounting documents the date range and number come from the prima nota
                    // entry loaded by IdProvenienza. They override the document date set before
                    // the switch.
                    Primanota pn = MovimentiContabili.GetPN(item.IdProvenienza);
                    DallaData = pn.DataRegistrazione;
                    AllaData = pn.DataRegistrazione;
                    DalNumero = pn.NumeroRegistrazione;
                    break;
                }
            }

            // The range is collapsed to one number. For example, DalNumero 42 gives the range 42
            // to 42. Provenance codes not listed in the switch keep whatever DalNumero held
            // before.
            AlNumero = DalNumero;
            InvioDocumenti();
        }

        /// <summary>
        /// Resends an imported rejected document from its stored XML. It builds the file path,
        /// gives up when no import object is loaded, picks the year row for the document's year,
        /// then marks the item as sent and saves it. Only after that does it transmit the import
        /// object that matches the XML version.
        /// </summary>
        private void ReinvioScartateImportate(Tabellafe item)
        {
            string percorsoxmldownload;
            percorsoxmldownload = CreaPercorsoXML(item);
            // The path used below is the folder from FormazioneDirectory plus the file name and
            // ".xml". For example, folder C:\FE and NomeFile ABC give C:\FE\ABC.xml.
            percorsoxmldownload = FormazioneDirectory() + "\\" + item.NomeFile + ".xml";
            FileInfo f = new FileInfo(percorsoxmldownload);
            // The method returns when all seven import objects are null, so the item is neither
            // marked nor saved.
            if (Fe12Import == null && Fes10Import == null && Fe121Import == null && Fe122Import == null && Fe123Import == null && Fes101Import == null &&
                Fes102Import == null) return;
            // The year row is chosen by the document's year, not by the latest year. The ORD
            // branches below read FEAnno.Portale, so a row for that year must exist.
            FEAnno = ListaFEAnno.FirstOrDefault(x=>x.IdFE == FE.Id && x.Esercizio == item.DataDocumento.Year);
            // The sent flag and the send time are saved before any transmission. The stored item
            // therefore shows as sent even when test mode skips the sending below or InvioFile
            // returns false.
            item.swInvio = true;
            item.DataOraInvio = DateTime.Now;
            provider.AggiornaTabellaFE(item);
            bool risultato = true;

            // In test mode nothing is transmitted, but the item has already been saved as sent.
            if (!swInvioTest)
            {
                // Only FormatoXml "ORD" leads to a transmission. Inside it, VersioneXml picks
                // which loaded import object is sent, and any other format or version sends
                // nothing.
                switch (FormatoXml)
                {
                    case "ORD":

                        switch (VersioneXml)
                        {
                            case "v1.2":
                                // For portal "EI" the transmitter country and code in the header
                                // are overwritten with fixed values, and the transmitter contacts
                                // are cleared before the file goes out. The same step is repeated
                                // for each version below.
                                if (FEAnno.Portale == "EI")
                                {
                                    Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                    Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice =
                                        "02333970016";
                                    Fe12Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                }

                                // InvioFile gets both the deserialized invoice and the path of the
                                // stored XML file.
                                risultato = InvioFile(Fe12Import, percorsoxmldownload);
                                break;
                            case "v1.2.1":
                                if (FEAnno.Portale == "EI")
                                {
                                    Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                    Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice =
                                        "02333970016";
                                    Fe121Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                }

                                risultato = InvioFile(Fe121Import, percorsoxmldownload);
                                break;
                            case "v1.2.2":
                                if (FEAnno.Portale == "EI")
                                {
                                    Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                    Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice =
                                        "02333970016";
                                    Fe122Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                }

                                risultato = InvioFile(Fe122Import, percorsoxmldownload);
                                break;
                            case "v1.2.3":
                                if (FEAnno.Portale == "EI")
                                {
                                    Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdPaese = "IT";
                                    Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.IdTrasmittente.IdCodice =
                                        "02333970016";
                                    Fe123Import.FatturaElettronicaHeader.DatiTrasmissione.ContattiTrasmittente = null;
                                }

                                risultato = InvioFile(Fe123Import, percorsoxmldownload);
                                break;
                        }

                        break;
                }
            }
        }

        /// <summary>
        /// Rebuilds the side panel from scratch: it empties it, makes it visible if it was
        /// collapsed, and clears the active button. It then adds four buttons, each bound to one of
        /// the Richiamo methods below.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Gestione", RichiamoGestione, 100);
            Pannello.AggiungiBottone("Invio", RichiamoInvio, 100);
            Pannello.AggiungiBottone("Ricezione", RichiamoRicevi, 100);
            Pannello.AggiungiBottone("Dati FE azienda", RichiamoDatiFEAzienda, 100);
        }

        /// <summary>
        /// Opens the management page after resetting every management filter to its defaults: sales
        /// invoices ("V"), all sources and all send and delivery outcomes. With no companies set up
        /// for FE, it shows an error, closes the page and leaves the filters untouched.
        /// </summary>
        internal void RichiamoGestione()
        {
            if (ListaAziende == null || ListaAziende.Count() == 0)
            {
                System.Windows.MessageBox.Show("Su nessuna azienda è configurato la fatturazione elettronica ",
                    InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                InfoGlobali.ChiudiPagina("FatturazioneElettronica");
                return;
            }

            TipoFatture = "V";
            TipoDocumentiFe = null;
            swInvioTest = false;
            Provenienza = null;
            swImportate = false;
            // Licence 1042 starts with imported documents included, and every other licence starts
            // without them.
            if (InfoGlobali.LicenzaUso == "1042")
                swImportate = true;
            InvioIntermediario = "T";
            // The start date is 1 January of the earliest fiscal year of the current FE
            // configuration. For example, year rows 2021 to 2024 give 1 January 2021. First()
            // throws when the configuration has no year rows, and FE must already be set.
            DallaData = new DateTime((from x in ListaFEAnno
                                      orderby x.Esercizio
                                      where x.IdFE == FE.Id
                                      select x).First().Esercizio, 1, 1);
            AllaData = DateTime.Now;
            DalNumero = 1;
            // The number range 1 to 999999999 lets through every document number up to that bound.
            AlNumero = 999999999;
            TipoDataDocumento = "D";
            EsitoInvio = "T";
            EsitoConsegna = "9";
            AnagraficaFiltro = null;
            swCtrCliforSDI = false;
            DocumentoStampato = "T";
            IdSettoreFiltro = 0;
            TipoFe = string.Empty;
            ListaSettoriAttivitaCombo = new ObservableSettoriattivitaList();
            // The combo gets clones of the filter list's sectors, so changes made through the
            // combo do not alter the items in ListaSettoriAttivitaFiltro.
            foreach (Settoriattivita item in ListaSettoriAttivitaFiltro)
                ListaSettoriAttivitaCombo.Add((Settoriattivita)item.Clone());
            // Test mode is switched on either in Debug or, below, for licence 9999 on a database
            // whose name ends in DEMO. Either condition alone is enough.
            if (Debug)
                swInvioTest = true;
            VisibileFA = Visibility.Visible;
            swAttivaFA = true;
            swUCGestione = false;
            // The name is upper-cased before the check, so a database called "prova_demo" also
            // counts as a demo.
            if (InfoGlobali.LicenzaUso == "9999" &&
                InfoGlobali.DatabaseCorrente.ToUpper().EndsWith("DEMO"))
                swInvioTest = true;
            // The page switch comes last, so the page opens with all the values set above.
            InfoPage.CambiaPage<UCFatturazioneElettronicaGestione>(ListaUC, this);
        }

        /// <summary>
        /// Opens the send page with defaults for sending yesterday's documents. It has the same
        /// guard against having no FE companies as the management page.
        /// </summary>
        internal void RichiamoInvio()
        {
            if (ListaAziende == null || ListaAziende.Count() == 0)
            {
                System.Windows.MessageBox.Show("Su nessuna azienda è configurato la fatturazione elettronica ",
                    InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                InfoGlobali.ChiudiPagina("FatturazioneElettronica");
                return;
            }

            // The default range is yesterday only. For example, on 10 March both ends are 9 March.
            DallaData = DateTime.Today.AddDays(-1);
            AllaData = DallaData;
            DalNumero = 1;
            AlNumero = 999999999;
            TipoDocumenti = "M";
            swInvioTest = false;
            swSoloZip = false;
            swRicreaXml = false;
            AnagraficaFiltro = null;
            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile))
                DirectoryZip = AziendaCorrente.FECartellaImportFile;
            if (Debug)
                swInvioTest = true;
            // The source filter follows the user's module: modules 2, 3 and 13 give MAG, 6 and 7
            // give HTL, and 4 gives PAR. Any other module keeps the previous Provenienza.
            if (InfoGlobali.ModuloUtente == 3 || InfoGlobali.ModuloUtente == 13)
                Provenienza = "MAG";
            else if (InfoGlobali.ModuloUtente == 6 || InfoGlobali.ModuloUtente == 7)
                Provenienza = "HTL";
            else if (InfoGlobali.ModuloUtente == 4)
                Provenienza = "PAR";
            else if (InfoGlobali.ModuloUtente == 2)
                Provenienza = "MAG";
            ElencoMovimenti = string.Empty;
            TipoReport = "=Inviati";
            // A null FEswInvioDifferitoEmail counts as false, so the account filter is cleared
            // only when the flag is true.
            if (AziendaCorrente.FEswInvioDifferitoEmail ?? false)
                IdAccountFiltro = null;
            if (InfoGlobali.LicenzaUso == "9999" &&
                InfoGlobali.DatabaseCorrente.ToUpper().EndsWith("DEMO"))
                swInvioTest = true;
            swUCGestione = false;
            // The year row follows the year of DallaData. On 1 January the range is 31 December,
            // so the row picked is the previous year's. FEAnno is null when that year has no row,
            // and FE must already be set.
            FEAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == DallaData.Year);
            InfoPage.CambiaPage<UCFatturazioneElettronicaInvio>(ListaUC, this);
        }

        /// <summary>
        /// Opens the receive page with defaults for downloading purchase invoices ("A"). It uses
        /// the same FE-company guard, and the import year is the current year.
        /// </summary>
        internal void RichiamoRicevi()
        {
            if (ListaAziende == null || ListaAziende.Count() == 0)
            {
                System.Windows.MessageBox.Show("Su nessuna azienda è configurato la fatturazione elettronica ",
                    InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                InfoGlobali.ChiudiPagina("FatturazioneElettronica");
                return;
            }

            // The last receive date is copied from the current FE configuration, so FE must
            // already be set.
            DataUltimaRicezione = FE.DataUltimaRicezione;
            swInvioTest = false;
            TipoFatture = "A";
            swInserimentoClifor = false;
            swRiscarica = false;
            swRiceviData = false;
            swSoloZip = false;
            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile))
                DirectoryZip = AziendaCorrente.FECartellaImportFile;
            if (Debug)
                swInvioTest = true;
            AnagraficaFiltro = null;
            AnnoImportazione = DateTime.Now.Year;
            ElencoMovimenti = string.Empty;
            TipoReport = "Ricevuti ";
            if (AziendaCorrente.FEswInvioDifferitoEmail ?? false)
                IdAccountFiltro = null;
            if (InfoGlobali.LicenzaUso == "9999" &&
                InfoGlobali.DatabaseCorrente.ToUpper().EndsWith("DEMO"))
                swInvioTest = true;
            swUCGestione = false;
            InfoPage.CambiaPage<UCFatturazioneElettronicaRicevi>(ListaUC, this);
        }

        /// <summary>
        /// Opens the company FE data page directly, without the company check the other three pages
        /// make.
        /// </summary>
        internal void RichiamoDatiFEAzienda()
        {
            InfoPage.CambiaPage<UCFatturazioneElettronicaFE>(ListaUC, this);
        }

        /// <summary>
        /// Metodo per il recupero dei documenti di vendita
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="username"></param>
        /// <param name="passwordsito"></param>
        /// <param name="codiceazienda">solo Effatta intergratore</param>
        /// <param name="partitaiva"></param>
        /// <param name="tipoinvio"></param>
        /// <returns></returns>
        public StatisticheFE DocumentiDisponibili(string portale, string username, string passwordsito, string codiceazienda,
            string partitaiva, bool tipoinvio, int esercizio)
        {
            // Each portal dispatcher below follows one pattern. "AI" and "EI" forward to their own
            // methods, "TS" and "IP" return the default result without a message, and any other
            // code shows an error box before returning that same default. Here the default is
            // null, so callers must handle null for every code other than AI and EI.
            switch (portale)
            {
                case "AI":
                    return DocumentiDisponibiliAI(username, passwordsito, tipoinvio, esercizio);
                case "EI":
                    return DocumentiDisponibiliEI(username, passwordsito, codiceazienda, tipoinvio, esercizio);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("DocumentiDisponibili - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Metoddo per recuperare la lista delle aziende
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="tipoinvio"></param>
        /// <returns></returns>
        public DatiAziende ListaAziendeAttive(string portale, bool tipoinvio)
        {
            // Only "EI" can return a list. "AI" returns null at once, and "TS" and "IP" fall
            // through to null without a message.
            switch (portale)
            {
                case "AI":
                    return null;
                case "EI":
                    return ListaAziendeAttiveEI(tipoinvio);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("DocumentiDisponibili - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Invio dei documenti di vendita
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="username"></param>
        /// <param name="passwordsito"></param>
        /// <param name="codiceazienda"></param>
        /// <param name="partitaiva"></param>
        /// <param name="tipoinvio"></param>
        /// <returns></returns>
        public InvioDocumento InvioDocumentovendita(string portale, string momefile, string username, string passwordsito,
            string codiceazienda, string partitaiva, bool tipoinvio)
        {
            // For "AI" and "EI" the file name goes to the portal method as the first argument.
            // Every other code gives null.
            switch (portale)
            {
                case "AI":
                    return InvioDocumentovenditaAI(momefile,username, passwordsito, tipoinvio);
                case "EI":
                    return InvioDocumentovenditaEI(momefile,username, passwordsito, codiceazienda, tipoinvio);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("InvioDocumentovendita - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Invio documento di acquisto
        /// </summary>
        /// <returns></returns>
        public InvioDocumento InvioDocumentoAcquisto(string portale, string momefile, string username, string passwordsito,
            string codiceazienda, string partitaiva, bool tipoinvio, string tipofatture, bool swconservazione)
        {
            // The invoice type and the storage flag go only to the "AI" and "EI" methods. Every
            // other code gives null.
            switch (portale)
            {
                case "AI":
                    return InvioDocumentoAcquistoAI(momefile,username, passwordsito, tipoinvio, tipofatture, swconservazione);
                case "EI":
                    return InvioDocumentoAcquistoEI(momefile,username, passwordsito, codiceazienda, tipoinvio, tipofatture,
                        swconservazione);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("InvioDocumentoAcquisto - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Cancellazione di un documento
        /// </summary>
        /// <returns></returns>
        public bool CancellaDocumento(string portale, string username, string passwordsito, string codiceazienda, string partitaiva,
            bool tipoinvio, string documentguid, string provenienza)
        {
            // "TS" and "IP" return true without contacting any portal. An unknown code shows an
            // error and returns false, so a true result does not prove that a document was
            // deleted.
            switch (portale)
            {
                case "AI":
                    return CancellaDocumentoAI(username, passwordsito, tipoinvio, documentguid);
                case "EI":
                    return CancellaDocumentoEI(username, passwordsito, codiceazienda, tipoinvio, documentguid);
                case "TS":
                    return true;
                case "IP":
                    return true;
                default:
                    System.Windows.MessageBox.Show("CancellaDocumento - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return false;
        }

        /// <summary>
        /// Ricerca di un documento
        /// </summary>
        /// <returns></returns>
        public DatiDocumento RicercaDocumento(string portale, string username, string passwordsito, string codiceazienda,
            string partitaiva, bool tipoinvio, string documentguid)
        {
            // Only "AI" performs a lookup. "EI", "TS" and "IP" return null without a message.
            switch (portale)
            {
                case "AI":
                    return RicercaDocumentoAI(username, passwordsito, tipoinvio, documentguid);
                case "EI":
                    
                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("RicercaDocumento - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Ricerca del guid di un documeno data e numero
        /// </summary>
        /// <returns></returns>
        public DatiDocumento RicercaGuidDocumento(string portale, string username, string passwordsito,
            string codiceazienda, bool tipoinvio, DateTime datadocumento, string numerodocumento)
        {
            // "AI" and "EI" look the document up by date and number. The other codes give null.
            switch (portale)
            {
                case "AI":
                    return RicercaGuidDocumentoAI(username, passwordsito, tipoinvio, datadocumento, numerodocumento);
                case "EI":
                    return RicercaGuidDocumentoEI(username, passwordsito, codiceazienda, tipoinvio, datadocumento, numerodocumento);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("RicercaGuidDocumento - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Preleva il documneto in formato html
        /// </summary>
        /// <returns></returns>
        public string DownloadHtmlInvoice(string portale, string username, string passwordsito, string codiceazienda, bool tipoinvio,
            string documentguid)
        {
            // Only "AI" returns HTML. The other known codes give null without a message.
            switch (portale)
            {
                case "AI":
                    return DownloadHtmlInvoiceAI(username, passwordsito, tipoinvio, documentguid);
                case "EI":

                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("DownloadHtmlInvoice - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Ricerca elenco documenti di acquisto
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="username"></param>
        /// <param name="passwordsito"></param>
        /// <param name="codiceazienda"></param>
        /// <param name="partitaiva"></param>
        /// <param name="tipoinvio"></param>
        /// <param name="swriscarica"></param>
        /// <param name="swricevidata"></param>
        /// <param name="DallaData"></param>
        /// <param name="AllaData"></param>
        /// <returns></returns>
        public ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquisto(string portale, string username,
            string passwordsito, string codiceazienda,
            string partitaiva, bool tipoinvio, string TipoImportazione, bool swriscarica, bool swricevidata, DateTime DallaData,
            DateTime AllaData, Anagrafica anagrafica)
        {
            // This overload filters by a date range and a customer or supplier record, passing the
            // re-download and receive-date flags through unchanged to the "AI" or "EI" method.
            switch (portale)
            {
                case "AI":
                    return RicercaDocumentoAcquistoAI(username, passwordsito, tipoinvio, TipoImportazione, swriscarica,
                        swricevidata,
                        DallaData, AllaData, anagrafica);
                case "EI":
                    return RicercaDocumentoAcquistoEI(username, passwordsito, codiceazienda, tipoinvio, TipoImportazione,
                        swriscarica,
                        swricevidata, DallaData, AllaData, anagrafica);
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("RicercaDocumentoAcquisto - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }
        /// <summary>
        /// This overload searches by fiscal year instead of a date range. Bridator only known codes are
        /// "AI" and "EI", so every other code, including "TS" and "IP", shows the error.
        /// </summary>
        public ObservableCollection<ElencoDocumenti> RicercaDocumentoAcquisto(string portale, string username,
            string passwordsito, string codiceazienda,
            string partitaiva, bool tipoinvio, string TipoImportazione, int esercizio)
        {
            // The fiscal year is passed unchanged to the per-portal search by year.
            switch (portale)
            {
                case "AI":
                    return RicercaDocumentoAcquistoAI(username, passwordsito, tipoinvio, TipoImportazione, esercizio);
                case "EI":
                    return RicercaDocumentoAcquistoEI(username, passwordsito, codiceazienda, tipoinvio, TipoImportazione,
                        esercizio);
                default:
                    System.Windows.MessageBox.Show("RicercaDocumentoAcquisto - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }

        /// <summary>
        /// Modifica questo disponibile alla acquisto e lo rende da ricevere
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="username"></param>
        /// <param name="passwordsito"></param>
        /// <param name="codiceazienda"></param>
        /// <param name="tipoinvio"></param>
        /// <param name="documentguid"></param>
        /// <param name="valore"></param>
        public void AcquistoScaricato(string portale, string username,
            string passwordsito, string codiceazienda, bool tipoinvio,
            string documentguid, string valore)
        {
            // Only "AI" changes the document's state. "EI", "TS" and "IP" do nothing and show no
            // message.
            switch (portale)
            {
                case "AI":
                    AcquistoScaricatoAI(username, passwordsito, tipoinvio, documentguid, valore);
                    break;
                case "EI":
                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("AcquistoScaricato - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return;
        }

        /// <summary>
        /// Aggiorna stato ricevute
        /// </summary>
        /// <param name="portale"></param>
        /// <param name="username"></param>
        /// <param name="passwordsito"></param>
        /// <param name="codiceazienda"></param>
        /// <param name="tipoinvio"></param>
        /// <param name="documentguid"></param>
        /// <param name="valore"></param>
        /// <returns></returns>
        public bool AggiornaRicevute(string portale, string username,
            string passwordsito, string codiceazienda, bool tipoinvio,
            List<string> documentguid, string valore)
        {
            // Only "AI" updates the receipts and returns its result. Every other code returns
            // false.
            switch (portale)
            {
                case "AI":
                    return AggiornaRicevuteAI(username, passwordsito, tipoinvio, documentguid, valore);
                case "EI":

                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("AggiornaRicevute - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return false;
        }

        /// <summary>
        /// "AI" and "EI" download the document under the given file name. The other known codes do
        /// nothing without a message.
        /// </summary>
        public void DownloadDocument(string portale, string username, string passwordsito, string codiceazienda,
            string partitaiva, string TipoFatture,
            bool tipoinvio, string documentguid, string nomefile)
        {
            switch (portale)
            {
                case "AI":
                    DownloadDocumentAI(username, passwordsito, tipoinvio, documentguid, nomefile);
                    break;
                case "EI":
                    DownloadDocumentEI(username, passwordsito, codiceazienda, tipoinvio, documentguid, nomefile);
                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("DownloadDocument - Funzione non implementata",
                        InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return;
        }

        /// <summary>
        /// Restituisce la lista degli attach
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<ElencoAttach> ListaAttach(string portale, string username, string passwordsito,
            string codiceazienda, bool tipoinvio, string documentguid)
        {
            // Only "AI" returns the attachment list. The other codes give null.
            switch (portale)
            {
                case "AI":
                    return ListaAttachAI(username, passwordsito, tipoinvio, documentguid);
                case "EI":

                    break;
                case "TS":

                    break;
                case "IP":

                    break;
                default:
                    System.Windows.MessageBox.Show("ListaAttach - Funzione non implementata", InfoGlobali.TitoloMessaggio,
                        MessageBoxButton.OK, MessageBoxImage.Error);
                    break;
            }

            return null;
        }
    }
}
