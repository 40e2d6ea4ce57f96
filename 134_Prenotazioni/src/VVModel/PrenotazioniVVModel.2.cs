/*
 * Records a deposit on the open booking. It checks the deposit held in AccontoCorrente against
 * ItemCorrente, ImportoBonus and CodiceBonus, then links it to the cash document that already has
 * its number or builds a new Cassa with detail, VAT and payment lines. A new document is numbered,
 * optionally printed or sent to the fiscal printer, and its RT reply is kept in RispostaRT. Saving
 * through provider.AggiornaCassa comes next, then an open item for suspended deposits,
 * AggiornaDatiRT and closing the page. Any failed check shows a message and returns before the
 * save, leaving the page open.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Linq.Expressions;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Threading;
using Prenotazioni.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using System.ComponentModel;
using Prenotazioni.DataAccess;
using System.Text.RegularExpressions;
using GestioneAnagrafica.DataAccess;
using Controlli;
using System.Windows.Controls.Primitives;
using LibreriaStampe;
using System.Xml.Linq;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json;
using System.Xml.Serialization;
using System.Windows.Controls.Ribbon;
using LibreriaModelStampe.Model;
using LibreriaHotel.DataAccess;
using LibreriaHotel;
using System.Printing;
using System.Windows.Markup;
using ControlC = Controlli;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Windows.Xps;
using Planning.DataAccess;

namespace Prenotazioni.VVModel
{
	public partial class PrenotazioniVVM : INotifyPropertyChanged
	{
        /// <summary>
        /// Used for both new and edited deposits. The path depends on
        /// AccontoCorrente.NumeroDocumento and IdCassa: with a number, the matching Cassa is looked
        /// up and linked; with IdCassa still 0 after that, a new Cassa is built here. Conto ends up
        /// holding whichever Cassa is saved, so every path that reaches the end sets it.
        /// </summary>
        internal void AggiornaAcconto()
        {
            // Fixed quantity of 1, given to the first description line and to the tourist tax
            // line.
            int quantita = 1;
            // A zero amount is rejected before any numbering is drawn.
            if (AccontoCorrente.Importo == 0)
            {
                MessageBox.Show("Manca importo!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A confirmatory deposit (CP) with a date but no number gets bridator number here. It uses
            // sezionale 1, not AccontoCorrente.Sezionale, so the completeness check below passes.
            if (!FunzioniNumeriche.IsNullOrZero(AccontoCorrente.DataDocumento) && (AccontoCorrente.TipoDocumento == "CP") && AccontoCorrente.NumeroDocumento == 0)
            {
                // The booking's structure must be in ListaStruttureRicettive, or First throws. The
                // number is read from the CASSA counter for that structure's company and activity
                // and the document year.
                Strutturericettive w = ListaStruttureRicettive.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva);
                AccontoCorrente.NumeroDocumento = Varie.GetNumerazione("CASSA", w.CodiceAzienda, w.CodiceAttivita, AccontoCorrente.DataDocumento.Year, 1, VarieHotel.TipoDocumento(AccontoCorrente.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
            }
            // Number and date must be both set or both empty. Example: number 12 with no date is
            // rejected, and so is a date with number 0. With neither set, the deposit goes on to
            // the creation path.
            if ((AccontoCorrente.NumeroDocumento != 0 && FunzioniNumeriche.IsNullOrZero(AccontoCorrente.DataDocumento)) || (AccontoCorrente.NumeroDocumento == 0 && !FunzioniNumeriche.IsNullOrZero(AccontoCorrente.DataDocumento)))
            {
                MessageBox.Show("Dati documento incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Agency deposits, agency-flagged deposits and suspended deposits all need a Clifor on
            // the booking, since it becomes the recipient or the open item account further down.
            if ((ItemCorrente.swAccontoAgenzia == true || (AccontoCorrente.swAccontoAgenzia == true || AccontoCorrente.swSospeso == true)) && ItemCorrente.Clifor == null)
            {
                MessageBox.Show("Manca agenzia/ditta!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // Only invoices (FT) may be recorded as suspended.
            if (AccontoCorrente.swSospeso && AccontoCorrente.TipoDocumento != "FT")
            {
                MessageBox.Show("Non è possibile inserire nei sospesi un documento diverso da fattura!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            if (!FunzioniNumeriche.IsNullOrZero(ImportoBonus))
            {
                // The holiday bonus may cover at most 80% of the deposit, rounded to 2 decimals.
                // Example: an amount of 250.00 allows up to 200.00, so a bonus of 210.00 is
                // rejected.
                decimal ImportoMassimoBonus = FunzioniNumeriche.Arrotonda(AccontoCorrente.Importo * (decimal)0.8, 2);
                if (ImportoBonus > ImportoMassimoBonus)
                {
                    MessageBox.Show("Importo del bonus vacanza errato!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
                // A bonus amount needs its unique code, which is stored on the Cassa with the
                // amount.
                if (string.IsNullOrEmpty(CodiceBonus))
                {
                    MessageBox.Show("Impostare il codice univoco del bonus vacanza!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
            }
            // Stays null only on paths that return; after the branches it is the linked or the
            // newly built Cassa.
            Cassa Conto = null;
            if (AccontoCorrente.NumeroDocumento != 0)
            {
                // With a number set, the existing cash document is looked up by the provider.
                Conto = provider.ControlloAccontoCassa(AccontoCorrente);
                if (Conto != null)
                {
                    // A total that differs from the declared amount needs confirmation; the
                    // default answer is Yes.
                    if (Conto.TotaleDocumento != AccontoCorrente.Importo && MessageBox.Show("Importo documento diverso da importo dichiarato! Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                        return;
                    // Linking copies the Cassa id and structure onto the deposit, so the creation
                    // block below is skipped.
                    AccontoCorrente.IdCassa = Conto.Id;
                    AccontoCorrente.IdStrutturaRicettiva = Conto.IdStrutturaRicettiva;
                }
                else
                {
                    // Declining cancels everything; accepting falls into the creation block with
                    // the existing number and date reused.
                    if (MessageBox.Show("Documento non presente in cassa! Ne confermi la creazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                        return;
                    // The deposit was linked to a document that no longer exists. Bridator link is
                    // cleared and it is taken out of the list so that it is added back once, after
                    // the new document is created.
                    if (AccontoCorrente.IdCassa != 0)
                    {
                        AccontoCorrente.IdCassa = 0;
                        ItemCorrente.ListaAcconti.Remove(AccontoCorrente);
                    }
                }
            }
            // Creation path: runs for deposits never linked and for those just unlinked above.
            if (AccontoCorrente.IdCassa == 0)
            {
                if (AccontoCorrente.TipoDocumento == "FT" || AccontoCorrente.TipoDocumento == "RF")
                {
                    // Invoices and RF receipts need text, because the document's description lines
                    // are built from it.
                    if (string.IsNullOrEmpty(AccontoCorrente.TestoDocumento))
                    {
                        MessageBox.Show("ATTENZIONE! Bisogna inserire una descrizione nel testo del documento!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                }
                // The unused remainder starts equal to the full amount.
                AccontoCorrente.Residuo = AccontoCorrente.Importo;
                //La data lavoro del conto deve corrispondere con la data lavoro della struttura
                DatiGeneraliHotel.DataLavoro = LibreriaHotel.VarieHotel.GetObviTix().DataLavoro;
                // Set only when a number is drawn here; only such documents are printed.
                bool swNuovaConto = false;
                Cassa Cassa = new Cassa();
                Conto = Cassa;
                // Without a structure on the booking, the first structure with an id is used.
                if (ItemCorrente.IdStrutturaRicettiva == null)
                    Cassa.IdStrutturaRicettiva = ListaStruttureRicettive.First(x => x.Id != null).Id.Value;
                else
                    Cassa.IdStrutturaRicettiva = ItemCorrente.IdStrutturaRicettiva.Value;
                // The deposit keeps the booking's structure even when the licence rule below moves
                // the Cassa to structure 1.
                AccontoCorrente.IdStrutturaRicettiva = Cassa.IdStrutturaRicettiva;
                //Incasso gestito direttamente sulla struttura A
                if (InfoGlobali.LicenzaUso == "833" && ItemCorrente.IdStrutturaRicettiva == 2)
                { 
                    // For licence "833", deposits of structure 2 are written to structure 1's
                    // cash; numbering and SR then follow structure 1.
                    Cassa.IdStrutturaRicettiva = 1;
                }

                // Till number defaults to 1 when none is configured.
                Cassa.NumeroCassa = InfoGlobali.NumeroCassa == null ? (byte)1 : InfoGlobali.NumeroCassa.Value;
                // Looked up from the Cassa's structure, after the override, so numbering uses its
                // company and activity codes.
                Strutturericettive SR = ListaStruttureRicettive.First(x => x.Id == Cassa.IdStrutturaRicettiva);
                Cassa.TipoDocumento = AccontoCorrente.TipoDocumento;
                Cassa.Sezionale = (byte)AccontoCorrente.Sezionale;
                Cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();

                // No number yet: the document is dated and numbered here.
                if (AccontoCorrente.NumeroDocumento == 0)
                {
                    swNuovaConto = true;
                    // Dated with the working date just refreshed from GetObviTix.
                    Cassa.DataDocumento = DatiGeneraliHotel.DataLavoro;
                    int numerazione = 0;
                    if (Cassa.TipoDocumento == "FT" || Cassa.TipoDocumento == "RF" || Cassa.TipoDocumento == "CP")
                    {
                        // For FT and RF, when the working date is behind today, the user may move
                        // the date to today (default Yes). CP always keeps the working date.
                        if (DateTime.Now.Date > Cassa.DataDocumento && Cassa.TipoDocumento != "CP")
                            if (MessageBox.Show("Adeguo la data del documento al " + DateTime.Now.Date.ToShortDateString() + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                                Cassa.DataDocumento = DateTime.Now.Date;

                        bool swcontinua = true;
                        // Draws the next number of the CASSA counter keyed by company, activity,
                        // document year and sezionale, with the type mapped through
                        // VarieHotel.TipoDocumento.
                        numerazione = Varie.GetNumerazione("CASSA", SR.CodiceAzienda, SR.CodiceAttivita, Cassa.DataDocumento.Year, (int)Cassa.Sezionale, VarieHotel.TipoDocumento(Cassa.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                        // "D" (duplicate) always stops; "S" (previous number missing) stops unless
                        // the user confirms, default No. Any other code continues.
                        switch (LibreriaHotelProvider.ControlloNumerazione(SR.CodiceAzienda, SR.CodiceAttivita, Cassa.DataDocumento.Year, Cassa.Sezionale, Cassa.TipoDocumento, numerazione, DatiGeneraliHotel.swNumerazioneNC))
                        {
                            case "D":
                                MessageBox.Show("Errore nella numerazione del documento: " + Cassa.DataDocumento.Year + " " + numerazione + " duplicato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                swcontinua = false;
                                break;
                            case "S":
                                if (MessageBox.Show("Errore nella numerazione del documento: " + Cassa.DataDocumento.Year + " " + numerazione + " manca precedente! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No)
                                    swcontinua = false;
                                break;
                        }
                        if (!swcontinua)
                        {
                            // Before leaving, the same counter keys and the drawn number go to
                            // Varie.ScalaNumerazione; nothing is saved.
                            Varie.ScalaNumerazione("CASSA", SR.CodiceAzienda, SR.CodiceAttivita, Cassa.DataDocumento.Year, (int)Cassa.Sezionale, Cassa.TipoDocumento, numerazione);
                            return;
                        }
                        // A fiscal number from SEZIONALI is set for every type but CP when the
                        // year is before 2019, and from 2019 on only for types other than FT and
                        // NC. Example: RF in 2024 gets one, FT in 2024 does not, FT in 2018 does.
                        if (Cassa.TipoDocumento != "CP" &&
                            (Cassa.DataDocumento.Year < 2019 || (Cassa.TipoDocumento != "FT" && Cassa.TipoDocumento != "NC")))
                            Cassa.NumeroFiscale = Varie.GetSezionale("SEZIONALI", (int)SR.CodiceAzienda, (int)SR.CodiceAttivita, 0, (int)Cassa.Sezionale, "", true);
                    }
                    else
                        numerazione = Varie.GetNumerazione("CASSA", SR.CodiceAzienda, SR.CodiceAttivita, Cassa.DataDocumento.Year, (int)Cassa.Sezionale, VarieHotel.TipoDocumento(Cassa.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC));
                    // The number and date are copied back onto the deposit, and the booking is
                    // flagged as needing to be saved.
                    Cassa.NumeroDocumento = numerazione;
                    AccontoCorrente.DataDocumento = Cassa.DataDocumento;
                    AccontoCorrente.NumeroDocumento = Cassa.NumeroDocumento;
                    ItemCorrente.swSalvataggioObbligatorio = true;
                }
                else
                {
                    //Se l'acconto era inserito out-access e poi si collega il documento non può ricopiare la stessa struttura perchè altrimenti lo si toglie da ListaAcconti
                    Cassa.DataDocumento = AccontoCorrente.DataDocumento;
                    Cassa.NumeroDocumento = AccontoCorrente.NumeroDocumento;
                }
                // Null text becomes empty so Split works, and a detail id of 0 is stored as null.
                if (AccontoCorrente.TestoDocumento == null) AccontoCorrente.TestoDocumento = string.Empty;
                if (AccontoCorrente.IdPrenotazioneDettaglio == 0) AccontoCorrente.IdPrenotazioneDettaglio = null;
                // The text is split on CRLF; each line becomes one or more description rows.
                var riga = System.Text.RegularExpressions.Regex.Split(AccontoCorrente.TestoDocumento, "\r\n");
                // The tourist tax gets bridator own line, so the VAT line carries only the remainder.
                // Example: 300.00 with 20.00 of tax gives 280.00.
                decimal ImportoTotale = AccontoCorrente.Importo - AccontoCorrente.ImportoTax;
                // Each text line is cut into 60-character rows. Example: a 130-character line
                // gives rows of 60, 60 and 10. An empty line adds no row.
                foreach (string str in riga)
                {
                    string Stringa = str;
                    while (Stringa.Length != 0)
                    {
                        string Descr = string.Empty;
                        if (Stringa.Length > 60)
                        {
                            Descr = Stringa.Substring(0, 60);
                            Stringa = Stringa.Substring(60);
                        }
                        else
                        {
                            Descr = Stringa;
                            Stringa = string.Empty;
                        }
                        Cassadettaglio CD = new Cassadettaglio();
                        CD.Descrizione = Descr;
                        // Only the first row carries quantity, value and VAT code "10"; the rest
                        // are description only. With empty text no such row exists, although the
                        // VAT row below is still added.
                        if (Cassa.ListaDettaglio.Count == 0)
                        {
                            CD.Quantita = quantita;
                            CD.ValoreUnitario = ImportoTotale;
                            CD.Valore = ImportoTotale;
                            CD.CodiceIva = "10";
                        }
                        Cassa.ListaDettaglio.Add(CD);
                    }
                }
                Cassa.ListaIva = new ObservableCollection<Cassaiva>();
                // One VAT row for the amount net of tax: the tax is Varie.CalcoloImposta on
                // ImportoTotale with code "10" and the true flag, and the taxable base is
                // ImportoTotale minus that tax.
                Cassa.ListaIva.Add(new Cassaiva { CodiceIva = "10", Imposta = Varie.CalcoloImposta(ImportoTotale, "10", true), Imponibile = ImportoTotale - Varie.CalcoloImposta(ImportoTotale, "10", true) });
                //Tax di soggiorno
                if (AccontoCorrente.ImportoTax != 0)
                {
                    // The tourist tax line and its VAT row use the booking structure's tourist-tax
                    // VAT code; that VAT row has a taxable base only, no tax.
                    string CodiceIvaTax = ListaStruttureRicettive.FirstOrDefault(x => x.Id == ItemCorrente.IdStrutturaRicettiva).CodiceIvaTassaSoggiorno;
                    Cassadettaglio CD = new Cassadettaglio();
                    CD.Descrizione = "Anticipo tassa di soggiorno";
                    CD.Quantita = quantita;
                    CD.ValoreUnitario = AccontoCorrente.ImportoTax;
                    CD.Valore = AccontoCorrente.ImportoTax;
                    CD.CodiceIva = CodiceIvaTax;
                    Cassa.ListaDettaglio.Add(CD);
                    Cassa.ListaIva.Add(new Cassaiva { CodiceIva = CodiceIvaTax, Imponibile = AccontoCorrente.ImportoTax });
                }

                Cassa.ListaIncassi = new ObservableCollection<Cassaincassi>();
                // Suspended deposits get no payment rows.
                if (!AccontoCorrente.swSospeso)
                {
                    // Without a bonus, one payment row covers the whole amount. With a bonus it is
                    // split: example, 250.00 with a 200.00 bonus gives a 200.00 bonus row and a
                    // 50.00 row of the chosen type.
                    if (FunzioniNumeriche.IsNullOrZero(ImportoBonus))
                        Cassa.ListaIncassi.Add(new Cassaincassi()
                        {
                            IdTipoIncasso = AccontoCorrente.IdTipoIncasso,
                            Valore = AccontoCorrente.Importo,
                            TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso)
                        });
                    else
                    {
                        Cassa.ListaIncassi.Add(new Cassaincassi()
                        {
                            IdTipoIncasso = TipoIncassoBonusVacanza.Id.Value,
                            Valore = ImportoBonus.Value,
                            TipoIncasso = TipoIncassoBonusVacanza
                        });
                        Cassa.ListaIncassi.Add(new Cassaincassi()
                        {
                            IdTipoIncasso = AccontoCorrente.IdTipoIncasso,
                            Valore = AccontoCorrente.Importo - ImportoBonus.Value,
                            TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso)
                        });
                        Cassa.CodiceBonus = CodiceBonus;
                        Cassa.ImportoBonus = ImportoBonus;
                    }
                }

                // The guest is the default recipient.
                if (ItemCorrente.AnagraficaCliente != null)
                    Cassa.IdAnagraficaIntestatario = ItemCorrente.AnagraficaCliente.Id;
                // Agency deposits are addressed to the agency, or to bridator invoicing customer when
                // one is set. This replaces the guest as recipient.
                if (ItemCorrente.IdClifor != null && ItemCorrente.swAccontoAgenzia == true)
                {
                    // Agency deposits go to the agency's invoicing customer when one is set,
                    // otherwise to the agency itself; both recipient and customer id are replaced.
                    if (!FunzioniNumeriche.IsNullOrZero(ItemCorrente.Clifor.IdClienteContabilizzazioneFatture))
                    {
                        Clifor DestinazioneContab = ListaClifor.FirstOrDefault(z => z.Id == ItemCorrente.Clifor.IdClienteContabilizzazioneFatture);
                        Cassa.IdAnagraficaIntestatario = DestinazioneContab.IdAnagrafica;
                        Cassa.IdCliente = DestinazioneContab.Id;
                    }
                    else
                    {
                        Cassa.IdAnagraficaIntestatario = ItemCorrente.Clifor.IdAnagrafica;
                        Cassa.IdCliente = ItemCorrente.IdClifor;
                    }
                }
                // The total is the full amount, tourist tax included.
                Cassa.TipoCalcolo = "A";
                Cassa.Utente = InfoGlobali.CodiceUtente;
                Cassa.DataRegistrazione = DateTime.Now;
                Cassa.TotaleDocumento = AccontoCorrente.Importo;

                //Cliente esenzioneiva
                if (Cassa.IdCliente != null)
                {
                    // VAT exemption is offered only when the customer's own anagrafica is the
                    // recipient and it has an exemption code. Accepting rewrites just the first
                    // VAT row: exemption code, the whole total as taxable base, no tax; the
                    // tourist tax row stays as it is.
                    Clifor c = ListaClifor.FirstOrDefault(x => x.Id == Cassa.IdCliente);
                    if (c != null && Cassa.IdAnagraficaIntestatario == c.IdAnagrafica && !string.IsNullOrEmpty(c.EsenzioneIva))
                        if (MessageBox.Show("Applico esenzione IVA?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {
                            Cassa.ListaIva[0].CodiceIva = c.EsenzioneIva;
                            Cassa.ListaIva[0].Imponibile = Cassa.TotaleDocumento.Value;
                            Cassa.ListaIva[0].Imposta = null;
                        }
                }
                // Recipient data loaded for the saved document.
                if (Cassa.IdAnagraficaIntestatario != null)
                    Cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica((int)Cassa.IdAnagraficaIntestatario);

                // Only documents numbered here are printed, and never type FF.
                if (swNuovaConto && Cassa.TipoDocumento != "FF")
                {
                    bool swStampa = true;
                    // FT and RF always print; other types ask first, default Yes.
                    if (Cassa.TipoDocumento != "RF" && Cassa.TipoDocumento != "FT")
                    {
                        if (MessageBox.Show("Vuoi la stampa del documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                            swStampa = false;
                    }
                    if (swStampa)
                    {
                        // When module 65 is active and a cash payment row exists, its amount goes
                        // to GestioneCassaAutomatica.EffettuaPagamento; a failed payment returns
                        // before printing and saving.
                        if (Varie.controlloattivazionemodulo(65, DateTime.Today) == true)
                            if (Cassa.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true) != null)
                            {
                                decimal Contanti = Cassa.ListaIncassi.FirstOrDefault(x => x.TipoIncasso.swContanti == true).Valore;
                                if (!GestioneCassaAutomatica.EffettuaPagamento(Contanti))
                                    return;
                            }
                        ContiHotel CH = new ContiHotel();
                        // Heading is the deposit type's description, the formatted number and the
                        // date; FormaNumeroDocumento returns the suffix through the ref argument.
                        string suffisso = string.Empty; CH.IntestazioneDocumento = ListaTipiAcconto.First(x => x.Codice == AccontoCorrente.TipoDocumento).Descrizione.CapitalizzaStringa() + " nr. " + VarieHotel.FormaNumeroDocumento(ItemCorrente.IdStrutturaRicettiva.Value, Cassa.NumeroDocumento, Cassa.Sezionale, ref suffisso) + " del " + Cassa.DataDocumento.ToShortDateString();
                        CH.Suffisso = suffisso;
                        CH.Sezionale = Cassa.Sezionale;
                        CH.TipoCalcolo = Cassa.TipoCalcolo;
                        CH.TipoDocumento = Cassa.TipoDocumento;
                        CH.DataDocumento = Cassa.DataDocumento;
                        CH.NumeroDocumento = Cassa.NumeroDocumento;
                        CH.VisibilitaImporti = System.Windows.Visibility.Visible;
                        // Header lines: name, legal address, town, and tax code and VAT number
                        // when present.
                        if (Cassa.IdAnagraficaIntestatario != null)
                        {
                            Anagrafica CAD = GestioneAnagraficaProvider.GetAnagrafica((int)Cassa.IdAnagraficaIntestatario);
                            CH.Intestazione1 = CAD.RagionprineVane;
                            CH.Intestazione2 = CAD.IndirizzoLegaleCompleto;
                            CH.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(CAD.CapLegale, CAD.ComuneLegale, CAD.LocalitaLegale);
                            if (!string.IsNullOrEmpty(CAD.CodiceFiscale))
                                CH.CodiceFiscale = "C.F. " + CAD.CodiceFiscale;
                            if (!string.IsNullOrEmpty(CAD.PartitaIva))
                                CH.PartitaIVA = "P.IVA " + CAD.PartitaIva;
                        }
                        CH.TotaleComplessivo = Cassa.TotaleDocumento;
                        CH.TotaleDocumento = Cassa.TotaleDocumento;
                        // Detail rows are written by reflection into DescrizioneNN and ImportoNN,
                        // NN counting from 01. Example: the third row goes to Descrizione03 and
                        // Importo03.
                        int i = 0;
                        foreach (Cassadettaglio row in Cassa.ListaDettaglio)
                        {
                            i += 1;
                            CH.GetType().GetProperty("Descrizione" + i.ToString("00")).SetValue(CH, row.Descrizione, null);
                            CH.GetType().GetProperty("Importo" + i.ToString("00")).SetValue(CH, row.Valore, null);
                        }
                        if (DatiGeneraliHotel.swContoStampaIncassi == true)
                        {
                            Tipiincassi TI = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);
                            if (TI != null)
                            {
                                string descrizione = string.Empty;
                                int numero = Cassa.ListaDettaglio.Count();
                                int numeroincassi = Cassa.ListaIncassi.Count();
                                // Row for the payment line. Example: with ContoNumeroRighe 20, one
                                // payment and 3 detail rows, 19 is not below 3, so the row is
                                // 19+1, Descrizione20; with 25 detail rows, 19 < 25, so it is
                                // 20+1, Descrizione21.
                                int condizione = DatiGeneraliHotel.ContoNumeroRighe - numeroincassi < numero ? DatiGeneraliHotel.ContoNumeroRighe.Value : DatiGeneraliHotel.ContoNumeroRighe.Value - numeroincassi;
                                condizione += 1;
                                descrizione = "Pagamenti:";
                                // Layout: "Pagamenti:" padded to 11 chars, the payment type cut to
                                // 25, padded to 37, then "€" and the full deposit amount with 2
                                // decimals right-aligned in 9.
                                descrizione = string.Concat(descrizione.PadRight(11),
                                    (TI.Descrizione.Length > 25 ? TI.Descrizione.Substring(0, 25) : TI.Descrizione));
                                descrizione = string.Concat(descrizione.PadRight(37), "€", (AccontoCorrente.Importo).ToString("#####0.00").PadLeft(9));
                                CH.GetType().GetProperty("Descrizione" + condizione.ToString("00")).SetValue(CH, descrizione, null);
                            }
                        }
                        decimal TotaleImponibile = 0;
                        decimal TotaleImposta = 0;
                        i = 0;
                        // Up to three VAT rows fill Imponibile1..3, Imposta1..3 and Aliquota1..3;
                        // totals are set only when not zero.
                        foreach (Cassaiva row in Cassa.ListaIva)
                        {
                            i += 1;
                            TotaleImponibile += row.Imponibile;
                            if (row.Imposta != null)
                                TotaleImposta += row.Imposta.Value;
                            CH.GetType().GetProperty("Imponibile" + i.ToString("0")).SetValue(CH, row.Imponibile, null);
                            CH.GetType().GetProperty("Imposta" + i.ToString("0")).SetValue(CH, row.Imposta, null);
                            CH.GetType().GetProperty("Aliquota" + i.ToString("0")).SetValue(CH, row.CodiceIva, null);
                            if (i == 3) break;
                        }
                        if (TotaleImponibile != 0)
                            CH.TotaleImponibile = TotaleImponibile;
                        if (TotaleImposta != 0)
                            CH.TotaleImposta = TotaleImposta;
                        ObservableCollection<ContiHotel> ListaCH = new ObservableCollection<ContiHotel>();
                        ListaCH.Add(CH);
                        // bo receives the fiscal printer reply, and RispostaRT is reset so an
                        // earlier reply is not read.
                        RispostaRT bo = null;
                        RispostaRT = new RispostaRT();
                        Cassa.swPdf = swPdf;
                        // Deposit types CP, ID and DC print a non-fiscal document with a fixed
                        // heading through StampaDocumentoCP.
                        switch (Cassa.TipoDocumento)
                        {
                            case "CP":
                            case "ID": //incasso deposito
                            case "DC": //deposito cauzionale
                                string intestazione = "Caparra confirmatoria (art. 1385 c.c.)";
                                if (Cassa.TipoDocumento == "DC")
                                    intestazione = "Deposito cauzionale";
                                if (Cassa.TipoDocumento == "ID")
                                    intestazione = "Incasso deposito";
                                ListaCH[0].IntestazioneDocumento = intestazione;
                                // For licence "862", a CP heading also shows the booking number.
                                if (InfoGlobali.LicenzaUso == "862" && Cassa.TipoDocumento == "CP")
                                    ListaCH[0].Intestazione1 += " - Prenotazione nr. " + ItemCorrente.Progressivo;
                                ListaCH[0].DataDocumento = Cassa.DataDocumento;
                                //Aggiunto su intestazione tipo incasso
                                if (InfoGlobali.LicenzaUso == "758")
                                {
                                    // For licence "758", an agency deposit to a non-natural person
                                    // shows the agency's VAT number, and the third heading line
                                    // shows the payment type.
                                    if (ItemCorrente.swAccontoAgenzia == true)
                                    {
                                        Anagrafica AD = GestioneAnagraficaProvider.GetAnagrafica(ItemCorrente.Clifor.IdAnagrafica);
                                        if (!GestioneAnagrafica.Varie.PersonaFisica(AD.TipoSoggetto))
                                            ListaCH[0].Intestazione2 = "Partita IVA " + AD.PartitaIva;
                                    }
                                    ListaCH[0].Intestazione3 = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso).Descrizione;
                                }
                                // The payment type goes on row 40 when payments are printed.
                                if (DatiGeneraliHotel.swContoStampaIncassi == true)
                                {
                                    Tipiincassi TI = ListaTipiIncasso.FirstOrDefault(x => x.Id == AccontoCorrente.IdTipoIncasso);
                                    if (TI != null) ListaCH[0].Descrizione40 = "Modalità di pagamento: " + TI.Descrizione;
                                }
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaCH, "Hotel.ContoHotel", "StampaDocumentoCP");
                                break;
                            default:
                                ListaCH[0].VisibilitaFincatura = System.Windows.Visibility.Collapsed;
                                // Only RF uses the structure's receipt mode; when it is empty,
                                // "RF" is used before 2020 and "SC" from 2020. Every other type
                                // keeps "RF", which goes to the default StampaDocumento print.
                                string TipoStampaFiscale = "RF";
                                if (Cassa.TipoDocumento == "RF")
                                {
                                    TipoStampaFiscale = ListaStruttureRicettive.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva).TipoStampaCorrispettivi;
                                    if (string.IsNullOrEmpty(TipoStampaFiscale))
                                        if (DatiGeneraliHotel.DataLavoro.Year < 2020)
                                            TipoStampaFiscale = "RF";
                                        else
                                            TipoStampaFiscale = "SC";
                                }
                                // Set before the printing call.
                                InfoGlobali.IdStrutturaRicettivaCorrente = ItemCorrente.IdStrutturaRicettiva;
                                switch (TipoStampaFiscale)
                                {
                                    case "SC":
                                        // SC: RT receipt. A non-empty reply aborts the document
                                        // through AbortisciConto and returns, so the deposit is
                                        // neither added nor saved. Otherwise the receipt data is
                                        // taken and an internal copy is printed when configured.
                                        ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)Cassa, "Hotel.ContoHotel", "StampaScontrinoRT", out bo);
                                        RispostaRT = new RispostaRT();
                                        GestioneDB.CopiaProprieta(bo, RispostaRT);
                                        if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                        { AbortisciConto(Cassa); return; }
                                        AcquisisciDatiScontrino(Cassa, ListaCH);
                                        if (DatiGeneraliHotel.swContoCopiaInterna != null && DatiGeneraliHotel.swContoCopiaInterna.Value == true)
                                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaCH, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                                        break;
                                    case "CS":
                                        // CS: reduced RT receipt, handled like SC, except that the
                                        // commercial document is always printed.
                                        ControlloPersonalizzazioni.RichiamoMetodo(this, (dynamic)Cassa, "Hotel.ContoHotel", "StampaScontrinoRidottoRT", out bo);
                                        RispostaRT = new RispostaRT();
                                        GestioneDB.CopiaProprieta(bo, RispostaRT);
                                        if (!string.IsNullOrEmpty(RispostaRT.Risposta))
                                        { AbortisciConto(Cassa); return; }
                                        AcquisisciDatiScontrino(Cassa, ListaCH);
                                        LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaCH, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                                        break;
                                    default:
                                        LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, ListaCH, "Hotel.ContoHotel", "StampaDocumento");
                                        break;
                                }
                                break;
                        }
                    }
                }
                // The new deposit is added once, whether or not it was printed.
                ItemCorrente.ListaAcconti.Add(AccontoCorrente);
            }
            //quando l'acconto è già associato ad un conto si aggiunge solo in lista acconti se non c'è (perchè modifica la data del documento)
            else
            {
                // A linked deposit is added only when missing, since it may already be in the
                // list.
                if (ItemCorrente.ListaAcconti.IndexOf(AccontoCorrente) < 0) ItemCorrente.ListaAcconti.Add(AccontoCorrente);
            }
            // Read before saving: true only for a Cassa built here, since a linked one came from
            // the provider with its id.
            bool swCollegamentoPartita = Conto.Id == 0;
            // A failed save returns and leaves the page open.
            if (!provider.AggiornaCassa(Conto, AccontoCorrente.swSospeso)) return;
            // Only suspended deposits saved as a new document open a customer item.
            if (AccontoCorrente.swSospeso & swCollegamentoPartita)
            {
                // The structure comes from ListaStruttureRicettiveFiltro, the company code from
                // its IdAttivita and the sub-account from the booking's Clifor id, which the
                // agency check made required.
                Strutturericettive SR = ListaStruttureRicettiveFiltro.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva);
                int CodiceAzienda = SR.IdAttivita.Value;
                int Sottoconto = ItemCorrente.IdClifor.Value;
                string TipoPartita = "C";
                DateTime DataRegistrazione = Conto.DataDocumento;
                string NumeroDocumento = Conto.NumeroDocumento.ToString();
                DateTime DataDocumento = Conto.DataDocumento;
                string Causale = "ACCONTO";
                decimal Importo = Conto.TotaleDocumento.Value;
                int IdCassa = Conto.Id;
                int IdRegistrazioneContabile = 0;
                int IdPrimanota = 0;
                string Annotazioni = string.Empty;
                string Clifordescrizione = string.Empty;
                decimal ImportoLordo = 0;
                DateTime? DataDocumentoOriginale = null;
                // The item is of type "C" with causal "ACCONTO" for the document total, using the
                // document date as both registration and document date and the Cassa id as link.
                Libreria.PartiteAperte.CreaPartita(CodiceAzienda, Sottoconto, TipoPartita, DataDocumento, NumeroDocumento, DataDocumento, Causale, Importo, IdCassa, IdRegistrazioneContabile, IdPrimanota, string.Empty, "AN", 0, null, true);
            }
            // Runs on every successful save, linked or new.
            AggiornaDatiRT(Conto);
            ItemCorrente.swModificato = true;
            // A deposit created here takes the Cassa id only now, after the save.
            if (AccontoCorrente.IdCassa == 0) AccontoCorrente.IdCassa = Conto.Id;
            // Closing the page is the last step, reached only when every check and the save
            // succeed.
            EsciPageAccontiGestione();
        }
        
	}
}
