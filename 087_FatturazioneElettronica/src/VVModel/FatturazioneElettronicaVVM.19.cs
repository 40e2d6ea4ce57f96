/*
 * Builds the invoice list for the electronic-invoicing management view. Rows are read from the
 * provider using the current filter properties, then narrowed in memory by delivery outcome, type,
 * business sector and late sending, given display texts and sorted. Each narrowing step replaces
 * ListaTabellaFE with a new ObservableCollection, so the property ends up holding only the final
 * list. ListaClifor, ListaAziende and ListaSettoriAttivitaCombo are read here and must already be
 * loaded before VisualizzaGestione runs.
 */
using System;
using System.Linq;
using System.Windows.Controls;
using System.ComponentModel.Design;
using System.Reflection.Emit;
using System.Resources;
using System.Windows.Media.TextFormatting;
using System.Windows;
using Controlli;
using Libreria;
using System.IO.Compression;
using System.Collections.ObjectModel;

using System.Net.Http.Headers;
using System.Xml.Serialization;
using System.Numerics;
using System.Drawing.Imaging;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.DataAccess;
using System.Data;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        private void VisualizzaGestione(String consegna, string tipodocumento)
        {
            // The provider does the first filtering from the filter properties; every later step
            // only narrows its result further.
            ListaTabellaFE = provider.LeggiTabellaFE(AziendaCorrente.Id, TipoFatture, tipodocumento, DallaData, AllaData, DalNumero, AlNumero, EsitoInvio, consegna, AnagraficaFiltro, CodiceSDI, swImportate, InvioIntermediario, TipoDataDocumento, DocumentoStampato,TipoDocumentiFe);

            if (EsitoConsegna == "0")
            {
                // Keeps only rows whose delivery status is exactly "SI(0000000)" or "MC(0000000)".
                // A row is kept unless bridator most recent receipt, by DataScarico, is of type "MC"
                // and the customer has a ComuneLegale starting with "Z", or has no PartitaIva and
                // a 16-character CodiceFiscale.
                ListaTabellaFE =new ObservableCollection<Tabellafe>( ListaTabellaFE.Where(x => x.StatoConsegna =="SI(0000000)" ||  x.StatoConsegna =="MC(0000000)"));
                // Selezione is set here only for rows whose newest receipt has type MC. Other rows
                // keep whatever Selezione value they already carry, and that value decides whether
                // they pass the Where on the next step.
                foreach(Tabellafe r in ListaTabellaFE)
                {
                    // This calls the provider once per row. Ordering by DataScarico descending
                    // makes FirstOrDefault return the newest receipt, or null when the row has
                    // none.
                    var tmp = provider.GetRicevute(r.Id).OrderByDescending(x => x.DataScarico).FirstOrDefault();
                    if(tmp != null)
                    {
                        if(tmp.TipoMessaggio == "MC")
                        {
                            DatiAnagrafici anag = provider.GetAnagrafica(r.IdAnagrafica.Value);
                            r.Selezione=true;
                            if (anag.ComuneLegale.StartsWith("Z") || (string.IsNullOrEmpty(anag.PartitaIva) && !string.IsNullOrEmpty(anag.CodiceFiscale) && anag.CodiceFiscale.Length == 16))
                                r.Selezione=false;
                        }
                    }
                }
                ListaTabellaFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.Selezione));
            }
            // Code 1 keeps rows whose status starts with DT. Code 9 keeps every row outside the
            // two accepted statuses of code 0, so codes 0 and 9 split the rows by status before
            // the receipt check.
            if (EsitoConsegna == "1")
                ListaTabellaFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.StatoConsegna.StartsWith("DT")));
            if (EsitoConsegna == "9")
                ListaTabellaFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.StatoConsegna != "SI(0000000)" && x.StatoConsegna!="MC(0000000)"));

            if(!string.IsNullOrEmpty(TipoFe))
                ListaTabellaFE=new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x=>x.Tipo==TipoFe));

            // The sector filter applies only when some sector is ticked and the entry with Id 0 is
            // not. A row then stays when its customer in ListaClifor has a sector and that sector
            // is ticked. First throws if the Id 0 entry or the row's customer is missing.
            if (ListaSettoriAttivitaCombo != null && ListaSettoriAttivitaCombo.Count(x => x.IsSelected) > 0 &&
                !ListaSettoriAttivitaCombo.First(x => x.Id == 0).IsSelected)
                ListaTabellaFE = new ObservableCollection<Tabellafe>(
                        ListaTabellaFE.Where(x => (ListaClifor.First(z => z.IdAnagrafica == x.IdAnagrafica).IdSettoreAttivita != null &&
                        ListaSettoriAttivitaCombo.First(y => y.Id == ListaClifor.First(z => z.IdAnagrafica == x.IdAnagrafica).IdSettoreAttivita).IsSelected)));



            // For type V only, this keeps rows with a send date and a Provenienza other than C,
            // sent more than 12 days after the document date. For example, a document dated the
            // 1st and sent on the 14th gives 13 days and is kept; one sent on the 13th gives 12
            // and is dropped.
            if (swInvioTardivo && this.TipoFatture=="V")
                ListaTabellaFE = new ObservableCollection<Tabellafe>(ListaTabellaFE.Where(x => x.DataOraInvio != null && x.Provenienza != "C" && (x.DataOraInvio.Value.Date - x.DataDocumento).Days > 12));




            foreach (Tabellafe item in ListaTabellaFE)
            {
                item.Inviata = "NO";
                if (item.swInvio) item.Inviata = "SI";
                item.EsitoConsegna = "Non consegnata";
                if (item.swConsegna) item.EsitoConsegna = "Consegnata al destinatario";
                item.Importato = "NO";
                if (item.swImportato != null && (bool)item.swImportato) item.Importato = "SI";
                item.Stampato = "NO";
                if (item.swStampato != null && (bool)item.swStampato) item.Stampato = "SI";
                item.Allegato = " ";
                if (item.swAllegato != null && (bool)item.swAllegato) item.Allegato = "*";
                // For Provenienza other than A, the first two characters of StatoConsegna override
                // the outcome taken from swConsegna, and an unlisted prefix gives IN. Substring
                // requires StatoConsegna to have at least two characters.
                if (item.Provenienza != "A")
                {
                    switch (item.StatoConsegna.Substring(0, 2))
                    {
                        case "NS":
                            item.EsitoConsegna = "Scartata";
                            break;
                        case "RC":
                        case "SI":
                            item.EsitoConsegna = "Consegnata al destinatario";
                            break;
                        case "MC":
                            item.EsitoConsegna = "Mancata consegna";
                            break;
                        case "NE":
                            item.EsitoConsegna = "Rifiutata dal destinatario";
                            break;
                        case "AD":
                            item.EsitoConsegna = "Accettata dal destinatario";
                            break;
                        case "DT":
                            item.EsitoConsegna = "Decorrenza termini";
                            break;
                        case "AT":
                            item.EsitoConsegna = "Impossibilita' di recapito";
                            break;
                        default:
                            item.EsitoConsegna="IN";
                            break;
                    }
                }
                // First throws if the row's IdAzienda has no match in ListaAziende.
                item.Azienda = ListaAziende.First(x => x.Id == item.IdAzienda).DatiAnagrafici.RagionprineVane;  
            }
            // Rows are ordered newest first by the date that TipoDataDocumento selects; any other
            // value leaves them in the order they were read.
            switch (TipoDataDocumento)
            {
                case "D":ListaTabellaFE  =new ObservableCollection<Tabellafe> (ListaTabellaFE.OrderByDescending(x=>x.DataDocumento));break;
                case "R":ListaTabellaFE  =new ObservableCollection<Tabellafe> (ListaTabellaFE.OrderByDescending(x=>x.DataOraRicezione));break;
                case "S":ListaTabellaFE  =new ObservableCollection<Tabellafe> (ListaTabellaFE.OrderByDescending(x=>x.DataOraCreazione));break;
            }
        }

    }
}
