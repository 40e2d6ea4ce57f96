/*
 * Takes care of the current journal entry (PNCorrente) in this view model. It saves the entry and
 * relinks it to its electronic-invoice record, recomputes debit and credit totals, and sets the
 * spesometro and invoice-data flags. It also edits the entry's invoice detail lines, sizes the
 * document panel, and imports an electronic-invoice XML to prefill the entry. The methods share
 * PNCorrente, CausaleCorrente, CliforCorrente, TabellaFe and the invoice helpers VVMFE and
 * ProviderFE. CaricaXmlFE creates those helpers before RegistraXml and VisualizzaDocumentoFE use
 * them. The UI views UCPN (register "V") and UCPNG (any other tipo) receive focus, sizing and the
 * rendered document.
 */
using FatturazioneElettronica.DataAccess;
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Primanota.DataAccess;
using Primanota.Model;
using System;
using System.IO;
using System.Linq;
using System.Windows;
using static Libreria.Lock;
using static Libreria.Varie;
using static Libreria.FunzioniNumeriche;
using static LibreriaContabilita.VVModel.ContabilitaProvider;
using static LibreriaContabilita.StoricoModificheExtensions;

namespace Primanota.VVModel
{
    public partial class PrimanotaVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Persists the entry only when a causal is chosen. It then keeps or drops the invoice link
        /// and rebuilds cost allocation. The buttons are switched off in every case, even when
        /// nothing was saved.
        /// </summary>
        private void SalvaPN()
        {
            if (PNCorrente.IdCausaleContabile != 0)
            {
                // The invoice link below copies PNCorrente.Id, and that Id is read after this save
                // call.
                MovimentiContabili.AggiornaPN(PNCorrente);

                if (TabellaFe != null)
                {
                    // The invoice record stays attached only if bridator party, date and trimmed number
                    // still match the saved entry. Any mismatch drops it, so an edited entry is
                    // never linked to an invoice it no longer describes.
                    if (TabellaFe.IdAnagrafica == CliforCorrente.IdAnagrafica &&
                        TabellaFe.DataDocumento == PNCorrente.DataDocumento &&
                        TabellaFe.NumeroDocumento.Trim() == PNCorrente.NumeroDocumento) { }
                    else
                    {
                        TabellaFe = null;
                    }
                }

                if (TabellaFe != null)
                {
                    // For a record whose Provenienza is not "M", IdProvenienza points at this
                    // entry. For an "M" record an existing IdProvenienza is kept, and only 0 is
                    // replaced with 99999999.
                    if (TabellaFe.Provenienza != "M")
                        TabellaFe.IdProvenienza = PNCorrente.Id;
                    else
                    {
                        if (TabellaFe.IdProvenienza == 0)
                            TabellaFe.IdProvenienza = 99999999;
                    }
                    TabellaFe.IdPrimanota = PNCorrente.Id;
                    // swConsegna is set to true on each save that keeps the link, and
                    // AggiornaTabellaFE then writes the record back.
                    TabellaFe.swConsegna = true;
                    provider.AggiornaTabellaFE(TabellaFe);
                }

                // Cost allocation is rebuilt only when the causal uses cost centres and at least
                // one of centre, contract or site is set. Each account line has bridator old costs
                // removed before AggiornaSottoconto writes them again, so saving twice does not
                // double them.
                if (CausaleCorrente.swCentroCosti == true &&
                   (!IsNullOrZero(PNCorrente.IdCentrocosto) || !IsNullOrZero(PNCorrente.IdAppaltoCommessa) || !IsNullOrZero(PNCorrente.IdCantiere)))
                {
                    foreach (var item in PNCorrente.ListaConti)
                    {
                        MovimentiContabili.CancellaCosti(item.Id);
                        AggiornaSottoconto(item);
                    }
                }
            }

            // Reached whether or not the causal check above passed.
            AttivaBottoni(false);
            return;
        }

        /// <summary>
        /// Recomputes TotaleDare and TotaleAvere from scratch over ListaConti, using
        /// AggiungiValore, and then derives Sbilancio as their difference. The dare and avere
        /// arguments are not read here. For example, lines with dare 100 and avere 60 give
        /// TotaleDare 100, TotaleAvere 60 and Sbilancio 40. When ListaConti is null, both totals
        /// end at 0 and Sbilancio keeps its previous value.
        /// </summary>
        public void CalcoloTotaliContiPN(decimal dare, decimal avere)
        {
            if (PNCorrente != null)
            {
                // The totals are reset first, so repeated calls do not accumulate.
                PNCorrente.TotaleDare = 0;
                PNCorrente.TotaleAvere = 0;

                if (PNCorrente.ListaConti != null)
                {
                    foreach (var item in PNCorrente.ListaConti)
                    {
                        PNCorrente.TotaleDare = AggiungiValore(PNCorrente.TotaleDare, item.ImportoDare).Value;
                        PNCorrente.TotaleAvere = AggiungiValore(PNCorrente.TotaleAvere, item.ImportoAvere).Value;
                    }

                    PNCorrente.Sbilancio = PNCorrente.TotaleDare - PNCorrente.TotaleAvere;
                }
            }
            return;
        }

        /// <summary>
        /// Sets the screen flags (sw*) that enable each optional declaration field on the
        /// indicators panel. Whenever an option does not apply, it also clears the matching value
        /// on the entry, so stale choices are not kept. It does nothing unless the indicators panel
        /// is active and both an entry and a causal are loaded.
        /// </summary>
        internal void ctrSpesometro()
        {
            const int importolimitescontrinosped = 3600;

            if (NumeroTabControl != TipoPannello.Indicatori)
                return;

            if (PNCorrente == null || CausaleCorrente == null)
                return;

            // swSpesometro starts as a copy of swRegistroIVA. The else branch below may clear it
            // for later years.
            swSpesometro = swRegistroIVA;
            swDatiFattura = false;

            // The detailed checks run only for an entry already flagged for the spesometro, on a
            // causal with an IVA register, and with Esercizio before 2017.
            if (PNCorrente.swSpesometro == true && swRegistroIVA && PNCorrente.Esercizio < 2017)
            {
                // The comparison is strict. For register "C", a total of 4000 enables swNoleggio
                // but exactly 3600 does not. For register "V", the choice depends only on
                // PartitaCorrente.Segno being "D".
                if ((CausaleCorrente.RegistroIVA == "C" && PNCorrente.TotaleRegistrazione > importolimitescontrinosped) || (CausaleCorrente.RegistroIVA == "V" && PartitaCorrente.Segno == "D"))
                    swNoleggio = true;
                else
                {
                    swNoleggio = false;
                    PNCorrente.NoleggioLeasing = String.Empty;
                }

                // The party record is loaded once and used by both the "Z130" test and the
                // autofattura test below.
                var anaFornitore = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);

                if (CausaleCorrente.RegistroIVA == "A" && anaFornitore.ComuneLegale == "Z130")
                    swSanMarino = true;
                else
                {
                    swSanMarino = false;
                    PNCorrente.swSanMarino = false;
                }

                if (CausaleCorrente.RegistroIVA == "V")
                    swTurismo = true;
                else
                {
                    PNCorrente.swOperazioniTurismo = false;
                    swTurismo = false;
                }

                // Autofattura is offered when the register is not "C", the causal is not reverse
                // charge, and the party's ComuneLegale is non-empty and does not start with "Z". A
                // party with swSchedaRiepilogativa then turns it off again.
                if ((CausaleCorrente.RegistroIVA != "C" && CausaleCorrente.swReverseCharge != true && !String.IsNullOrEmpty(anaFornitore.ComuneLegale)) && !anaFornitore.ComuneLegale.StartsWith("Z"))
                {
                    swAutofattura = true;
                    if (CliforCorrente.swSchedaRiepilogativa == true)
                    {
                        swAutofattura = false;
                        PNCorrente.swAutoFattura = false;
                    }
                }
                else
                {
                    swAutofattura = false;
                    PNCorrente.swAutoFattura = false;
                }
            }
            else
            {
                // For Esercizio 2016 and earlier, swSpesometro keeps the swRegistroIVA value set
                // above. Every other option flag, and its value on the entry, is reset.
                if (PNCorrente.Esercizio > 2016)
                    swSpesometro = false;

                swNoleggio = false;
                swAutofattura = false;
                swSanMarino = false;
                swTurismo = false;
                PNCorrente.swSpesometro = false;
                PNCorrente.NoleggioLeasing = String.Empty;
                PNCorrente.swSanMarino = false;
                PNCorrente.swOperazioniTurismo = false;
                PNCorrente.swAutoFattura = false;
            }

            // This test is independent of the spesometro block. Invoice-data flags apply from 2017
            // on, when the causal has a TipoDocumento and an IVA register. In every other case,
            // the exclusion flag and TipoDocumento on the entry are cleared.
            if (!String.IsNullOrEmpty(CausaleCorrente.TipoDocumento) && swRegistroIVA && PNCorrente.Esercizio > 2016)
            {
                swDatiFattura = true;
            }
            else
            {
                PNCorrente.swEsclusioneDatiFattura = false;
                PNCorrente.TipoDocumento = null;
            }
            return;
        }

        /// <summary>
        /// Prepares a new invoice detail line and opens its input. The line number follows the
        /// highest existing Rigo, and the unit price defaults to whatever part of the entry total
        /// is still unassigned. For example, a total of 1000 with lines Rigo 1 at 600 and Rigo 3 at
        /// 150 gives Rigo 4 at 250. With no lines, it gives Rigo 1 at the full total.
        /// TotaleRegistrazione must have a value, because .Value is read.
        /// </summary>
        internal void NuovoFE()
        {
            int numerorigo = 0;
            decimal totalepn = PNCorrente.TotaleRegistrazione.Value;

            if (ListaDettaglioFE != null)
            {
                // The highest Rigo is used, not the count of lines, so gaps left by deletions do
                // not produce a duplicate number.
                var item = ListaDettaglioFE.OrderByDescending(r => r.Rigo).FirstOrDefault();

                if (item != null)
                {
                    numerorigo = item.Rigo;
                    totalepn = totalepn - ListaDettaglioFE.Sum(x => x.PrezzoTotale);
                }
            }

            numerorigo++;
            DettaglioFE = new Primanotadettagliofe();
            DettaglioFE.IdPrimaNota = PNCorrente.Id;
            DettaglioFE.Rigo = numerorigo;
            // With quantity 1, the unit price equals the remaining amount computed above.
            DettaglioFE.UM = "PZ";
            DettaglioFE.Quantita = 1;
            DettaglioFE.PrezzoUnitario = totalepn;
            swInputDettaglioFE = true;

            UCPNG.txtDescrizioneFE.Focus();
        }

        /// <summary>
        /// Checks the fields in a fixed order: description, VAT code, unit, quantity, then unit
        /// price. The first empty one (for quantity and price, null or zero) shows its message and
        /// stops the save. Focus always goes back to the description box, whichever field failed.
        /// </summary>
        internal void SalvaFE()
        {
            if (String.IsNullOrEmpty(DettaglioFE.Descrizione))
            {
                MessageBox.Show("Inserire la descrizione", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCPNG.txtDescrizioneFE.Focus();
            }
            else if (String.IsNullOrEmpty(DettaglioFE.CodiceIva))
            {
                MessageBox.Show("Inserire un codice IVA", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCPNG.txtDescrizioneFE.Focus();
            }
            else if (String.IsNullOrEmpty(DettaglioFE.UM))
            {
                MessageBox.Show("Inserire l' unita di misura", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCPNG.txtDescrizioneFE.Focus();
            }
            else if (IsNullOrZero(DettaglioFE.Quantita))
            {
                MessageBox.Show("Inserire la quantità", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCPNG.txtDescrizioneFE.Focus();
            }
            else if (IsNullOrZero(DettaglioFE.PrezzoUnitario))
            {
                MessageBox.Show("Inserire il prezzo unitario", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                UCPNG.txtDescrizioneFE.Focus();
            }
            else
            {
                // PrezzoTotale is never taken from input. It is recomputed from unit price times
                // quantity with Arrotonda at 6 places, and NuovoFE later subtracts these totals
                // from the entry total.
                DettaglioFE.PrezzoTotale = Arrotonda(DettaglioFE.PrezzoUnitario * DettaglioFE.Quantita, 6);

                MovimentiContabili.AggiornaDettaglioFE(DettaglioFE);

                swInputDettaglioFE = false;
                // A fresh empty line replaces the saved one, so the next input starts blank.
                DettaglioFE = new Primanotadettagliofe();
                // The list is reloaded from storage so that it reflects the saved line and bridator id.
                ListaDettaglioFE = MovimentiContabili.LeggiDettaglioFE(PNCorrente.Id);
            }
        }

        /// <summary>
        /// Picks the selected grid row by Id from ListaDettaglioFE. DettaglioFE is therefore the
        /// same instance held in the list, and the IndexOf call below can find it. If no Id
        /// matches, DettaglioFE becomes null and no input is opened.
        /// </summary>
        internal void ModificaFE(object documentoselezionato)
        {
            DettaglioFE = new Primanotadettagliofe();
            DettaglioFE = ListaDettaglioFE.Where(dati => dati.Id == (documentoselezionato as Primanotadettagliofe).Id).FirstOrDefault();

            if (DettaglioFE != null)
            {
                swInputDettaglioFE = true;
                UCPNG.lstFE.SelectItem(ListaDettaglioFE.IndexOf(DettaglioFE));
                UCPNG.txtDescrizioneFE.Focus();
            }
        }

        /// <summary>
        /// Acts only when a stored line (Id not 0) is loaded. It asks for confirmation with No as
        /// the default button, and returns on No.
        /// </summary>
        internal void CancellaFE()
        {
            if (DettaglioFE != null && DettaglioFE.Id != 0)
            {
                if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                    return;

                MovimentiContabili.CancellaDettaglioFE(PNCorrente.Id);

                // After deletion, the input is closed, the line is reset and the list is reread
                // from storage.
                swInputDettaglioFE = false;
                DettaglioFE = new Primanotadettagliofe();
                ListaDettaglioFE = MovimentiContabili.LeggiDettaglioFE(PNCorrente.Id);
            }
        }

        /// <summary>
        /// Shows or hides the document column of one view: UCPN when tipo is "V", UCPNG for any
        /// other value. It returns true only when the column is actually shown. Hidden, the view is
        /// 980 wide with a 0-width column. Shown, it is 1860 wide with an 880 column, but only if
        /// the usable width fits.
        /// </summary>
        internal bool UCDocumento(bool swvisualizzazione, string tipo)
        {
            if (tipo == "V")
            {
                if (swvisualizzazione == false)
                {
                    UCPN.Width = 980;
                    UCPN.grdDoc.Width = new GridLength(0);
                    return false;
                }
                else
                {
                    // The usable width is the primary screen width minus 50, minus whatever the
                    // working area leaves out on the right. For example, a 1920 screen with
                    // nothing docked on the right gives 1870, so the panel is shown. With a
                    // 60-pixel taskbar on the right, it gives 1810, which is below 1860, so the
                    // view stays collapsed and the method returns false.
                    double widthScreen = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);

                    if (widthScreen < 1860)
                    {
                        UCPN.Width = 980;
                        UCPN.grdDoc.Width = new GridLength(0);
                        return false;
                    }
                    else
                    {
                        UCPN.Width = 1860;
                        UCPN.grdDoc.Width = new GridLength(880);
                        return true;
                    }
                }
            }
            else
            {
                if (swvisualizzazione == false)
                {
                    UCPNG.Width = 980;
                    UCPNG.grdDoc.Width = new GridLength(0);
                    return false;
                }
                else
                {
                    // Same sizing rule as the "V" branch, applied to UCPNG.
                    double widthScreen = SystemParameters.PrimaryScreenWidth - 50 - (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Right - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Right);

                    if (widthScreen < 1860)
                    {
                        UCPNG.Width = 980;
                        UCPNG.grdDoc.Width = new GridLength(0);
                        return false;
                    }
                    else
                    {
                        UCPNG.Width = 1860;
                        UCPNG.grdDoc.Width = new GridLength(880);
                        return true;
                    }
                }
            }
        }

        /// <summary>
        /// Collapses only UCPN, the "V" view, with the same sizes that UCDocumento uses for a
        /// hidden column.
        /// </summary>
        internal void ChiudiDocumento()
        {
            UCPN.Width = 980;
            UCPN.grdDoc.Width = new GridLength(0);
        }

        /// <summary>
        /// Each call creates a new invoice provider and VVMFE and forgets TabellaFe. For a saved
        /// entry, it only displays its invoice: the stored record if one is linked, otherwise HTML
        /// built from the XML file named by NomeFileXmlFE in the invoice directory. For a new
        /// entry, it lets VVMFE load an XML and runs the full import through RegistraXml.
        /// </summary>
        internal void CaricaXmlFE()
        {
            ProviderFE = new FatturazioneElettronicaProvider();
            VVMFE = new FatturazioneElettronicaVVM(ProviderFE);
            TabellaFe = null;

            //quando riapro modifica
            if (PNCorrente.Id != 0)
            {
                TabellaFe = provider.GetTabellaFePN(PNCorrente.Id);

                if (TabellaFe != null)
                {
                    string percorsofile = VVMFE.VisualizzaDocumentoEsterno(TabellaFe.Id);
                    VisualizzaDocumentoFE(percorsofile, "G", TabellaFe.Id);
                }
                else
                {
                    string fe = VVMFE.FormazioneDirectory() + @"\" + PNCorrente.NomeFileXmlFE + ".XML";
                    // swRichiamoEsterno is true only around CreaHtml and is reset straight after.
                    VVMFE.swRichiamoEsterno = true;
                    VVMFE.CreaHtml(fe, "FE");
                    VVMFE.swRichiamoEsterno = false;
                    VisualizzaDocumentoFE(fe, "G", 0);
                }
            }
            else
            {
                VVMFE.swRichiamoEsterno = false;
                VVMFE.VisualizzaXML();
                VVMFE.swRegistraPN = true;
                // With swMultiplaPN false, RegistraXml focuses the causal box when it finishes.
                swMultiplaPN = false;
                RegistraXml();
            }
        }

        /// <summary>
        /// Runs only when VVMFE.swRegistraPN is set. The steps are: read the invoice, validate it
        /// and show it, resolve the party and the causal, choose the stored file name, copy the
        /// header fields into PNCorrente, copy the XML into the invoice directory, and open the
        /// entry dialog. Any failed check returns before this method fills any entry field.
        /// </summary>
        private void RegistraXml()
        {
            if (VVMFE.swRegistraPN)
            {
                //crea la directory fisicamente
                string percorso = VVMFE.FormazioneDirectory();

                if (!Directory.Exists(percorso))
                    Directory.CreateDirectory(percorso);

                string percorsofilefe = string.Empty;

                // A stored record supplies its own XML path. Otherwise the path is the file VVMFE
                // already loaded.
                if (TabellaFe != null)
                    percorsofilefe = VVMFE.CreaPercorsoXML(TabellaFe);
                else
                    percorsofilefe = VVMFE.NomeFileXML;

                VVMFE.NomeFileXML = percorsofilefe;

                bool esito = true;

                // Without a stored record, the XML file is parsed and its result is checked below.
                // With one, the stored JSON is used together with its version and document type,
                // and esito stays true.
                if (TabellaFe == null)
                    esito = VVMFE.DeserializeFE(percorsofilefe);
                else
                {
                    string json = ProviderFE.LeggiJson(TabellaFe.Id);
                    VVMFE.DeserializeFE(percorsofilefe, json, TabellaFe.Versione, TabellaFe.TipoDocumento);
                }

                if (!esito)
                    return;

                if (!ControlloFE())
                    return;

                // This flag decides the file name below. It stays false on the stored-record path,
                // so the existing file name is reused. The new-file path leaves it true at the end
                // of the else branch, so a new numbered name is generated.
                VVMFE.swRichiamoEsterno = false;

                if (TabellaFe != null)
                {
                    string percorsofile = VVMFE.VisualizzaDocumentoEsterno(TabellaFe.Id);
                    VisualizzaDocumentoFE(percorsofile, "G", TabellaFe.Id);
                }
                else
                {
                    VVMFE.swRichiamoEsterno = true;
                    VVMFE.CreaHtml(VVMFE.NomeFileXML, "FE");
                    VVMFE.swRichiamoEsterno = false;
                    VisualizzaDocumentoFE(VVMFE.NomeFileHtml, "G", 0);
                    VVMFE.swRichiamoEsterno = true;
                }

                if (!RicercaCliforFE())
                    return;

                if (!RicercaCausaleFE())
                    return;

                string nomefilefe = string.Empty;

                if (VVMFE.swRichiamoEsterno)
                {
                    // The FATTELETR counter is read between LockTable and UnLockTable.
                    LockTable("FATTELETR", 0);
                    int cod = GetNumerazione("FATTELETR", (int)AziendaCorrente.Codice, 0, 0, 0, "", true);
                    // x5 formats the counter as lowercase hexadecimal padded to five digits; for
                    // example, 255 becomes "000ff". The name is "IT", then the fiscal code (or the
                    // VAT number if that is empty), then "_" and this code.
                    string codice = $"{cod:x5}"; //x esa

                    if (!String.IsNullOrEmpty(AziendaCorrente.CodiceFiscale))
                        nomefilefe = "IT" + AziendaCorrente.CodiceFiscale.Trim() + "_" + codice;
                    else
                        nomefilefe = "IT" + AziendaCorrente.PartitaIva.Trim() + "_" + codice;

                    UnLockTable("FATTELETR", 0);
                }
                else
                {
                    nomefilefe = Path.GetFileNameWithoutExtension(VVMFE.NomeFileXML);
                }

                // Copies date, number and total from the first invoice body only. For "ORD"
                // formats, the total is ImportoTotaleDocumento. For "SEM" formats, it is the sum
                // of the DatiBeniServizi Importo values. The registration date is set from the
                // invoice only for register "V". A format or version not listed here leaves these
                // fields unchanged.
                switch (VVMFE.FormatoXml)
                {
                    case "ORD":
                        switch (VVMFE.VersioneXml)
                        {
                            case "v1.2":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fe12Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.1":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fe121Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.2":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fe122Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                            case "v1.2.3":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fe123Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.ImportoTotaleDocumento;
                                break;
                        }
                        break;
                    case "SEM":
                        switch (VVMFE.VersioneXml)
                        {
                            case "v1.0":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fes10Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                            case "v1.0.1":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fes101Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                            case "v1.0.2":
                                if (CausaleCorrente.RegistroIVA == "V")
                                    PNCorrente.DataRegistrazione = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.DataDocumento = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Data;
                                PNCorrente.NumeroDocumento = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiGenerali.DatiGeneraliDocumento.Numero;
                                PNCorrente.TotaleRegistrazione = VVMFE.Fes102Import.FatturaElettronicaBody[0].DatiBeniServizi.Sum(x => x.Importo);
                                break;
                        }
                        break;
                }

                // For the "A" register, a stored receipt time overrides the registration date with
                // bridator date part. This runs after the format switch, so it wins over any date set
                // there.
                if (CausaleCorrente.RegistroIVA == "A" && TabellaFe != null && IsNullOrZero(TabellaFe.DataOraRicezione) == false)
                    PNCorrente.DataRegistrazione = TabellaFe.DataOraRicezione.Value.Date;

                // Stored without an extension. CaricaXmlFE appends ".XML" when it reopens the
                // file.
                PNCorrente.NomeFileXmlFE = nomefilefe;

                if (!string.IsNullOrEmpty(PNCorrente.NumeroDocumento))
                    PNCorrente.NumeroDocumento = PNCorrente.NumeroDocumento.Trim();

                string filedest = percorso + "\\" + nomefilefe + ".XML";

                // The file is copied, overwriting any existing copy, only when it is not already
                // in the invoice directory, so a file is never copied onto itself.
                if (!string.IsNullOrEmpty(VVMFE.NomeFileXML) && Path.GetDirectoryName(VVMFE.NomeFileXML) != percorso)
                    File.Copy(VVMFE.NomeFileXML, filedest, true);

                // Opens the entry dialog modally on this same view model, with the imported fields
                // already filled in.
                var wnd = new WPFPrimanotaVuoto(this);
                wnd.ShowDialog();

                if (!swMultiplaPN)
                    UCPNG.cmbCausale.Focus();
            }
        }

        /// <summary>
        /// Shows an invoice document. UCDocumento(true, tipo) also resizes the view as a side
        /// effect. When it returns false, the document opens through VVMFE instead of inside the
        /// view. idfe must not be null, because .Value is read. Callers pass either a stored Id or
        /// 0, and with 0 the lookup may find no record.
        /// </summary>
        private void VisualizzaDocumentoFE(string nomefilefe, string tipo, int? idfe)
        {
            //cerca l'allegato
            var itemfe = ProviderFE.GetTabellaFe(idfe.Value);

            //selezionato per la visualizzazione
            if (UCDocumento(true, tipo) == false)
                VVMFE.VisualizzazioneDocumentoEsterno(nomefilefe, itemfe);
            else
            {
                if (tipo == "V")
                {
                    // The attachments button and idfe are reset first, so a document shown earlier
                    // never leaves its button behind.
                    UCPN.btnAllegati.Visibility = Visibility.Hidden;
                    UCPN.idfe = 0;

                    // The attachments button is shown, and bridator id set, only for a stored invoice
                    // flagged with attachments. Otherwise it stays hidden with id 0.
                    if (itemfe != null && itemfe.swAllegato == true)
                    {
                        UCPN.btnAllegati.Visibility = Visibility.Visible;
                        UCPN.idfe = itemfe.Id;
                    }

                    //visualizzo il file nel documento
                    UCPN.webDocumento.Navigate(new Uri("file:///" + nomefilefe));
                }
                else
                {
                    // Same handling as the "V" branch, applied to UCPNG. Every caller in this file
                    // passes "G", so this branch is the one reached from here.
                    UCPNG.btnAllegati.Visibility = Visibility.Hidden;
                    UCPNG.idfe = 0;

                    if (itemfe != null && itemfe.swAllegato == true)
                    {
                        UCPNG.btnAllegati.Visibility = Visibility.Visible;
                        UCPNG.idfe = itemfe.Id;
                    }

                    //visualizzo il file nel documento
                    UCPNG.webDocumento.Navigate(new Uri("file:///" + nomefilefe));
                }
            }
        }
    }
}
