/*
 * Issues a penalty document for the current booking. After checking the pending penalty and asking
 * the user, it builds a cash record (Cassa) with a numbered header, detail lines cut from the
 * penalty text, one VAT entry and its payments, and can offset open deposit receipts against the
 * amount. It then fills a ContiHotel print model through numbered properties set by reflection and
 * picks a print route: RT receipt, reduced receipt or standard document. Only after printing is
 * the record saved through provider, the penalty charge and RT data updated, and the record added
 * to the booking's penalties.
 */
using Controlli;
using Libreria;
using LibreriaModelStampe.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows;
using System.Windows.Controls;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using Libreria.GestioneTabelle;
using LibreriaStampe;
using Prenotazioni.Model;
using GestioneAnagrafica.DataAccess;
using System.Reflection;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Works on PenaleCorrente and ItemCorrente. When printing and saving complete, or when the
        /// user declines the print question, the penalty is reset and disabled. Any early return
        /// leaves both untouched, so the user can retry.
        /// </summary>
        internal void StampaPenale()
        {
            // Used only as the quantity of the first detail line, so the penalty is printed as one
            // unit at its full amount.
            int PrezzoUnitario = 1;
            // Falls back to the service description, so that an empty text still yields at least
            // one detail line in the split loop below.
            if ((string.IsNullOrEmpty(PenaleCorrente.TestoDocumento)) && (PenaleCorrente.Servizio != null))
                PenaleCorrente.TestoDocumento = PenaleCorrente.Servizio.Descrizione;
            // Required data: a non-zero amount, a service and a payment type. The addressee must
            // also exist: an agency account needs IdClifor, and any other penalty needs
            // IdAnagrafica. Anything missing skips everything and shows "Dati incompleti!".
            if ((!PenaleCorrente.Importo.IsNullOrZero()) && (PenaleCorrente.Servizio != null) && (!PenaleCorrente.IdTipoIncasso.IsNullOrZero()) && (((PenaleCorrente.swAccontoAgenzia) && (ItemCorrente.IdClifor != null)) || ((!PenaleCorrente.swAccontoAgenzia) && (ItemCorrente.IdAnagrafica != null))))
            {
                if (MessageBox.Show("Vuoi la stampa del documento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                {
                    // Refreshes the working date before it is used as the document date and as the
                    // numbering year.
                    DatiGeneraliHotel.DataLavoro = VarieHotel.GetObviTix().DataLavoro;
                    var cassa = new Cassa();
                    // Uses the booking's structure, or else the first listed structure that has an
                    // Id. First throws if there is none.
                    cassa.IdStrutturaRicettiva = ItemCorrente.IdStrutturaRicettiva == null ? ListaStruttureRicettive.First(x => x.Id != null).Id.Value : ItemCorrente.IdStrutturaRicettiva.Value;
                    // Under this licence code, structure 2 is booked on structure 1's cash records
                    // and numbering.
                    if ((InfoGlobali.LicenzaUso == "833") && (ItemCorrente.IdStrutturaRicettiva == 2)) { cassa.IdStrutturaRicettiva = 1;  }
                    // The till number defaults to 1 when none is configured.
                    cassa.NumeroCassa = InfoGlobali.NumeroCassa == null ? (byte)1 : InfoGlobali.NumeroCassa.Value;
                    // Looked up after the remap above, so numbering uses the company and activity
                    // codes of the structure the record is booked on.
                    Strutturericettive strutturericettiva = ListaStruttureRicettive.First(x => x.Id == cassa.IdStrutturaRicettiva);
                    cassa.TipoDocumento = PenaleCorrente.TipoDocumento;
                    cassa.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                    cassa.ListaAcconti = new ObservableCollection<Cassaacconti>();
                    cassa.DataDocumento = DatiGeneraliHotel.DataLavoro;
                    int NumeroDocumento = 0;
                    // Only FT, RF and CP get their new number checked for duplicates and gaps.
                    // Every other type just takes the next number.
                    if (cassa.TipoDocumento == "FT" || cassa.TipoDocumento == "RF" || cassa.TipoDocumento == "CP")
                    {
                        bool swNumerazione = true;
                        // The number comes from the CASSA series for the document year and series
                        // 1. The type passed in is mapped by VarieHotel.TipoDocumento using the
                        // swNumerazioneNC setting.
                        NumeroDocumento = Varie.GetNumerazione("CASSA", strutturericettiva.CodiceAzienda, strutturericettiva.CodiceAttivita, cassa.DataDocumento.Year, 1, VarieHotel.TipoDocumento(cassa.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), true);
                        // "D" (duplicate) always aborts. "S" (previous number missing) aborts only
                        // if the user answers No, which is the default button. Any other result
                        // goes on.
                        switch (LibreriaHotelProvider.ControlloNumerazione(strutturericettiva.CodiceAzienda, strutturericettiva.CodiceAttivita, cassa.DataDocumento.Year, 1, cassa.TipoDocumento, NumeroDocumento, DatiGeneraliHotel.swNumerazioneNC))
                        {
                            case "D":
                                MessageBox.Show("Errore nella numerazione del documento: " + cassa.DataDocumento.Year + " " + NumeroDocumento + " duplicato", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                swNumerazione = false;
                                break;
                            case "S":
                                if (MessageBox.Show("Errore nella numerazione del documento: " + cassa.DataDocumento.Year + " " + NumeroDocumento + " manca precedente! Continuo?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Error, MessageBoxResult.No) == MessageBoxResult.No) swNumerazione = false;
                                break;
                        }
                        // On abort, the number just taken is passed to ScalaNumerazione and the
                        // method returns before anything is printed or saved.
                        if (!swNumerazione)
                        {
                            Varie.ScalaNumerazione("CASSA", strutturericettiva.CodiceAzienda, strutturericettiva.CodiceAttivita, cassa.DataDocumento.Year, 1, cassa.TipoDocumento, NumeroDocumento);
                            return;
                        }
                        // Within this block the type is FT, RF or CP. So RF always gets a fiscal
                        // number from the sectional counter, FT only for years before 2019, and CP
                        // never.
                        if ((cassa.TipoDocumento != "CP") && ((cassa.DataDocumento.Year < 2019) || ((cassa.TipoDocumento != "FT") && (cassa.TipoDocumento != "NC"))))
                              cassa.NumeroFiscale = Varie.GetSezionale("SEZIONALI", strutturericettiva.CodiceAzienda, strutturericettiva.CodiceAttivita, 0, (int)cassa.Sezionale);                     
                    }
                    else
                        NumeroDocumento = Varie.GetNumerazione("CASSA", strutturericettiva.CodiceAzienda, strutturericettiva.CodiceAttivita, cassa.DataDocumento.Year, 1, VarieHotel.TipoDocumento(cassa.TipoDocumento, DatiGeneraliHotel.swNumerazioneNC), true);
                    cassa.NumeroDocumento = NumeroDocumento;
                    // Splits only on CRLF. Text with bare LF line breaks stays a single line,
                    // which the loop below still cuts into 60-character pieces.
                    var righe = Regex.Split(PenaleCorrente.TestoDocumento, "\r\n");
                    decimal ImportoRiga = PenaleCorrente.Importo.Value;
                    foreach (var riga in righe)
                    {
                        string resto = riga;
                        // Cuts each line into pieces of at most 60 characters. A 130-character
                        // line gives pieces of 60, 60 and 10. Empty lines add no detail.
                        while (resto.Length != 0)
                        {
                            string parte = string.Empty;
                            if (resto.Length > 60)
                            {
                                parte = resto.Substring(0, 60);
                                resto = resto.Substring(60);
                            }
                            else
                            {
                                parte = resto;
                                resto = string.Empty;
                            }
                            var dettaglio = new Cassadettaglio();
                            dettaglio.Descrizione = parte;
                            // Only the first detail line carries quantity, price, VAT code,
                            // service and department. The later lines are description only. The
                            // department is the first one of the service, and First throws if the
                            // service has none.
                            if (cassa.ListaDettaglio.Count == 0)
                            {
                                dettaglio.Quantita = (decimal)PrezzoUnitario;
                                dettaglio.ValoreUnitario = ImportoRiga;
                                dettaglio.Valore = ImportoRiga;
                                dettaglio.CodiceIva = PenaleCorrente.Servizio.CodiceIva;
                                dettaglio.IdServizi = PenaleCorrente.Servizio.Id;
                                dettaglio.IdReparto = PenaleCorrente.Servizio.Reparti.First().IdReparto;
                                // An empty VAT code on the service is replaced with this default.
                                if (String.IsNullOrEmpty(dettaglio.CodiceIva)) dettaglio.CodiceIva = "10";
                            }
                            cassa.ListaDettaglio.Add(dettaglio);
                        }
                    }
                    // Builds one VAT entry over the whole amount. The tax is computed from the
                    // gross amount and the taxable base is the gross minus that tax, so the
                    // penalty is treated as VAT-inclusive.
                    cassa.ListaIva = new ObservableCollection<Cassaiva>();
                    // Relies on ListaDettaglio having at least one line; First throws otherwise.
                    cassa.ListaIva.Add(new Cassaiva() { CodiceIva = cassa.ListaDettaglio.First().CodiceIva, Imposta = Varie.CalcoloImposta(ImportoRiga, cassa.ListaDettaglio.First().CodiceIva), Imponibile = ImportoRiga - Varie.CalcoloImposta(ImportoRiga, cassa.ListaDettaglio.First().CodiceIva) });
                    var Lincs = new ObservableCollection<Cassaincassi>();
                    // Starts at the full penalty amount and is reduced by each deposit applied.
                    // What is left becomes the main payment.
                    decimal ValoreResiduo = PenaleCorrente.Importo.Value;
                    if (PenaleCorrente.swScalaCaparre)
                    {
                        // Consumes open CP deposits in list order, each up to what is still due.
                        // Example: penalty 100, deposits with residuals 60 and 70. The first
                        // applies 60, leaving 40. The second applies 40, leaving 0, and the loop
                        // stops.
                        foreach (Prenotazioniacconti a in ItemCorrente.ListaAcconti.Where(x => x.TipoDocumento == "CP" && x.Residuo > 0))
                        {
                            decimal ValoreVerifica = a.Residuo;
                            if (ValoreVerifica > ValoreResiduo) ValoreVerifica = ValoreResiduo;
                            Cassaacconti aCassa = new Cassaacconti();
                            aCassa.Id = a.Id;
                            aCassa.CassaAcconto = new Cassa() { TipoDocumento = a.TipoDocumento };
                            aCassa.Importo = ValoreVerifica;
                            cassa.ListaAcconti.Add(aCassa);
                            // The applied amounts are totalled on the record so the print can show
                            // the deposit deducted.
                            cassa.CaparraDeposito = FunzioniNumeriche.AggiungiValore(cassa.CaparraDeposito, ValoreVerifica);
                            // Groups the applied amounts by the payment type of each deposit's
                            // original receipt. A new group clones that receipt's payment, resets
                            // its value to 0, and falls back to the cash payment type when its own
                            // type is not listed.
                            Cassaincassi incassocaparra = provider.GetIncassiCaparra(a.IdCassa);
                            Cassaincassi incassi = Lincs.FirstOrDefault(x => x.IdTipoIncasso == incassocaparra.IdTipoIncasso);
                            if (incassi == null)
                            {
                                incassi = incassocaparra.Clone() as Cassaincassi;
                                incassi.TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == incassocaparra.IdTipoIncasso);
                                if (incassi.TipoIncasso == null) incassi.TipoIncasso = ListaTipiIncasso.First(x => x.swContanti.GetValueOrDefault() == true);
                                incassi.Valore = 0;
                                Lincs.Add(incassi);
                            }
                            incassi.Valore += ValoreVerifica;
                            ValoreResiduo -= ValoreVerifica;
                            if (ValoreResiduo <= 0)
                            {
                                break;
                            }
                        }
                    }
                    // The main payment carries the residual. It is 0 when the deposits cover the
                    // whole amount, and such entries are filtered out only for the receipt print.
                    cassa.ListaIncassi = new ObservableCollection<Cassaincassi>();
                    cassa.ListaIncassi.Add(new Cassaincassi { IdTipoIncasso = PenaleCorrente.IdTipoIncasso.Value , Valore = ValoreResiduo, TipoIncasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == PenaleCorrente.IdTipoIncasso) });
                    // The booking customer is the default addressee. For an agency account, the
                    // agency's registry record and client id replace it.
                    if (ItemCorrente.AnagraficaCliente != null) cassa.IdAnagraficaIntestatario = ItemCorrente.AnagraficaCliente.Id;
                    if (ItemCorrente.IdClifor != null && PenaleCorrente.swAccontoAgenzia)
                    {
                        cassa.IdAnagraficaIntestatario = ItemCorrente.Clifor.IdAnagrafica;
                        cassa.IdCliente = ItemCorrente.IdClifor;
                    }
                    cassa.TipoCalcolo = "W";
                    cassa.IdPrenotazioni = ItemCorrente.Id;
                    cassa.Utente = InfoGlobali.CodiceUtente;
                    cassa.DataRegistrazione = DateTime.Now;
                    cassa.TotaleDocumento = PenaleCorrente.Importo.Value;
                    if (cassa.IdAnagraficaIntestatario != null) cassa.Intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.IdAnagraficaIntestatario.Value);
                    ContiHotel ch = new ContiHotel();
                    ch.IntestazioneDocumento = ListaTipiAcconto.First(x => x.Codice == PenaleCorrente.TipoDocumento).Descrizione.CapitalizzaStringa();
                    string suffisso = string.Empty;
                    // FormaNumeroDocumento builds the printed number and returns a suffix through
                    // ref, which is copied to the print model.
                    ch.IntestazioneDocumento += " nr. " + VarieHotel.FormaNumeroDocumento(ItemCorrente.IdStrutturaRicettiva.Value, cassa.NumeroDocumento, cassa.Sezionale, ref suffisso) + " del " + cassa.DataDocumento.ToShortDateString();
                    ch.Suffisso = suffisso;
                    ch.Sezionale = (int)cassa.Sezionale;
                    ch.TipoCalcolo = cassa.TipoCalcolo;
                    ch.TipoDocumento = cassa.TipoDocumento;
                    ch.DataDocumento = cassa.DataDocumento;
                    ch.NumeroDocumento = cassa.NumeroDocumento;
                    ch.VisibilitaImporti = Visibility.Visible;
                    if (cassa.IdAnagraficaIntestatario != null)
                    {
                        // The registry record is read again to fill the three heading lines and to
                        // prefix tax code and VAT number.
                        GestioneAnagrafica.Model.Anagrafica intestatario = GestioneAnagraficaProvider.GetAnagrafica(cassa.IdAnagraficaIntestatario.Value);
                        ch.Intestazione1 = intestatario.RagionprineVane;
                        ch.Intestazione2 = intestatario.IndirizzoLegaleCompleto;
                        ch.Intestazione3 = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(intestatario.CapLegale, intestatario.ComuneLegale, intestatario.LocalitaLegale);
                        if (!String.IsNullOrEmpty(intestatario.CodiceFiscale)) ch.CodiceFiscale = "C.F. " + intestatario.CodiceFiscale;
                        if (!String.IsNullOrEmpty(intestatario.PartitaIva)) ch.PartitaIVA = "P.IVA " + intestatario.PartitaIva;
                    }
                    ch.TotaleComplessivo = cassa.TotaleDocumento;
                    ch.TotaleDocumento = cassa.TotaleDocumento;
                    // Detail lines go into Descrizione01/Importo01, Descrizione02/Importo02 and so
                    // on by name. ContiHotel must define a numbered property for every line
                    // produced, or GetProperty returns null and SetValue throws.
                    int i1 = 0;
                    foreach (Cassadettaglio cd in cassa.ListaDettaglio)
                    {
                        i1++;
                        ch.GetType().GetProperty("Descrizione" + i1.ToString("00")).SetValue(ch, cd.Descrizione, null);
                        ch.GetType().GetProperty("Importo" + i1.ToString("00")).SetValue(ch, cd.Valore, null);
                    }
                    // The deposit total is accumulated again on the print model. When deposits are
                    // exposed, the note is rewritten on each pass, so it ends with the full
                    // deducted amount.
                    foreach (Cassaacconti ca in cassa.ListaAcconti)
                    {
                        ch.CaparraDeposito = FunzioniNumeriche.AggiungiValore(ch.CaparraDeposito, ca.Importo);
                        if ((DatiGeneraliHotel.swEsposizioneCaparra== true))
                        {
                            cassa.Note = "A detrarre caparra per " + ch.CaparraDeposito + " Euro";
                            ch.Note1 = cassa.Note;
                        }
                    }
                    // Writes a payment line near the bottom of the printed body. Example: 20
                    // configured rows, 3 detail lines, 1 payment: 20-3=17 is not below 1, so the
                    // row is 20-1=19, then 20, and the text goes to Descrizione20.
                    if ((DatiGeneraliHotel.swContoStampaIncassi == true))
                    {
                        Tipiincassi tipoincasso = ListaTipiIncasso.FirstOrDefault(x => x.Id == PenaleCorrente.IdTipoIncasso);
                        if (tipoincasso != null)
                        {
                            string Descrizione = string.Empty;
                            int NumeroRiga = cassa.ListaDettaglio.Count();
                            int NumeroIncassi = cassa.ListaIncassi.Count();
                            if ((DatiGeneraliHotel.ContoNumeroRighe - NumeroRiga) < NumeroIncassi)
                                NumeroRiga = DatiGeneraliHotel.ContoNumeroRighe.Value;
                            else
                                NumeroRiga = DatiGeneraliHotel.ContoNumeroRighe.Value - NumeroIncassi;
                            NumeroRiga++;
                            Descrizione = "Pagamenti:";
                            // Layout: the label is padded to 11 characters, up to 25 characters of
                            // the payment type are added, the result is padded to 37, and then the
                            // euro sign and the first payment's value right-aligned in 9
                            // characters follow.
                            Descrizione = Descrizione.PadRight(11);
                            if (tipoincasso.Descrizione.Length > 25) Descrizione += tipoincasso.Descrizione.Substring(0, 25); else Descrizione += tipoincasso.Descrizione;
                            Descrizione = Descrizione.PadRight(37) + "€" + cassa.ListaIncassi.First().Valore.ToString("#####0.00").PadLeft(9);
                            ch.GetType().GetProperty("Descrizione" + NumeroRiga.ToString("00")).SetValue(ch, Descrizione, null);
                        }
                    }
                    // ti sums taxable bases and Ti sums taxes. Only the first three VAT entries
                    // fill the slots Imponibile1..3, Imposta1..3 and Aliquota1..3.
                    decimal ti = 0;
                    decimal Ti = 0;
                    i1 = 0;
                    foreach (Cassaiva ci in cassa.ListaIva)
                    {
                        i1++;
                        ti += ci.Imponibile;
                        if (ci.Imposta != null) Ti += ci.Imposta.Value;
                        ch.GetType().GetProperty("Imponibile" + i1.ToString("0")).SetValue(ch, ci.Imponibile, null);
                        ch.GetType().GetProperty("Imposta" + i1.ToString("0")).SetValue(ch, ci.Imposta, null);
                        ch.GetType().GetProperty("Aliquota" + i1.ToString("0")).SetValue(ch, ci.CodiceIva, null);
                        if (i1 == 3) break;
                    }
                    // The totals are set only when they are non-zero, so a zero total leaves the
                    // property at bridator earlier value.
                    if (ti != 0) ch.TotaleImponibile = ti;
                    if (Ti != 0) ch.TotaleImposta = Ti;
                    // The print routines take a list of documents. Here it holds this one
                    // document, with the form lines hidden.
                    ObservableCollection<ContiHotel> ListaStampa = new ObservableCollection<ContiHotel>();
                    ListaStampa.Add(ch);
                    ListaStampa[0].VisibilitaFincatura = Visibility.Collapsed;
                    // Every type except RF keeps "RF" here, which matches no case below and so
                    // goes to the standard document print. For RF the structure's setting decides,
                    // and without one the year decides: 2020 and later is "SC", earlier is "RF".
                    string TipoStampa = "RF";
                    if (cassa.TipoDocumento == "RF")
                    {
                        TipoStampa = ListaStruttureRicettive.First(x => x.Id == ItemCorrente.IdStrutturaRicettiva).TipoStampaCorrispettivi;
                        if (string.IsNullOrEmpty(TipoStampa))
                        {
                            if (DatiGeneraliHotel.DataLavoro.Year >= 2020) TipoStampa = "SC"; else TipoStampa = "RF";
                        }
                    } 
                    // RispostaStampa receives the printer reply. RispostaRT is reset before any
                    // print so an earlier reply is not carried over.
                    RispostaRT RispostaStampa = null;
                    RispostaRT = new RispostaRT();
                    cassa.swPdf = swPdf;
                    // For PDF output, the addressee's stored e-mail is offered for editing. A
                    // cancelled dialog keeps the stored address. This path reads
                    // IdAnagraficaIntestatario.Value, so it needs an addressee.
                    if (swPdf == true)
                    {
                        GestioneAnagrafica.Model.Anagrafica anag = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagraficaStampa(cassa.IdAnagraficaIntestatario.Value);
                        EmailPdf = anag.IndirizzoEmail;
                        InputBox im = new InputBox("Indirizzo E-mail", TipoTexbox.Text, 30);
                        im.Valore = EmailPdf;
                        im.ShowDialog();
                        if (im.DialogResult != false) EmailPdf = im.Valore.ToString();
                    }
                    switch (TipoStampa)
                    {
                        case "SC":
                            // When deposits were applied, the receipt temporarily lists the main
                            // payment plus the deposit payment groups, with zero-valued entries
                            // dropped. The saved record then gets back only the main payment held
                            // in Lco.
                            if (PenaleCorrente.swScalaCaparre)
                            {
                                ObservableCollection<Cassaincassi> Lco = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi);
                                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi.Concat(Lincs));
                                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi.Where(x => (x.Valore != 0)));
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, cassa, "Hotel.ContoHotel", "StampaScontrinoRT", out RispostaStampa);
                                cassa.ListaIncassi = Lco;
                            } 
                            else
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, cassa, "Hotel.ContoHotel", "StampaScontrinoRT", out RispostaStampa);
                            RispostaRT = new RispostaRT();
                            Libreria.GestioneDB.CopiaProprieta(RispostaStampa, RispostaRT);
                            // A non-empty printer reply means the receipt failed. AbortisciConto
                            // handles the record and the method returns without saving or
                            // resetting the penalty.
                            if (!String.IsNullOrEmpty(RispostaStampa.Risposta))
                            {
                                AbortisciConto(cassa);
                                return;
                            }
                            // Receipt data is read back into the record and print model. An
                            // internal commercial-document copy is printed only when
                            // swContoCopiaInterna is true.
                            AcquisisciDatiScontrino(cassa, ListaStampa);
                            if ((DatiGeneraliHotel.swContoCopiaInterna.HasValue) && (DatiGeneraliHotel.swContoCopiaInterna.Value == true))
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo((object)this, ListaStampa, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                            break;
                        // Same flow as SC, but it prints the reduced receipt and always prints the
                        // commercial document afterwards.
                        case "CS": // Stampa scontrino ridotto
                            if (PenaleCorrente.swScalaCaparre)
                            {
                                ObservableCollection<Cassaincassi> Lco = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi);
                                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi.Concat(Lincs));
                                cassa.ListaIncassi = new ObservableCollection<Cassaincassi>(cassa.ListaIncassi.Where(x => (x.Valore != 0)));
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, cassa, "Hotel.ContoHotel", "StampaScontrinoRidottoRT", out RispostaStampa);
                                cassa.ListaIncassi = Lco;
                            }
                            else
                                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, cassa, "Hotel.ContoHotel", "StampaScontrinoRidottoRT", out RispostaStampa);
                            RispostaRT = new RispostaRT();
                            Libreria.GestioneDB.CopiaProprieta(RispostaStampa, RispostaRT);
                            if (!String.IsNullOrEmpty(RispostaStampa.Risposta))
                            {
                                AbortisciConto(cassa);
                                return;
                            }
                            AcquisisciDatiScontrino(cassa, ListaStampa);
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo((object)this, ListaStampa, "Hotel.ContoHotel", "StampaDocumentoCommerciale");
                            break;
                        default:
                            // For invoices the current structure is published globally before the
                            // standard document print.
                            if (cassa.TipoDocumento == "FT") Libreria.InfoGlobali.IdStrutturaRicettivaCorrente = ItemCorrente.IdStrutturaRicettiva;
                            LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo((object)this, ListaStampa, "Hotel.ContoHotel", "StampaDocumento");
                            break;
                    }
                    // The record is saved only after a print route has run. If the save fails, the
                    // method returns with the penalty still filled in.
                    if (!provider.AggiornaCassa(cassa, false))
                    {
                        MessageBox.Show("Errore nella registrazione in cassa!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        return;
                    }
                    // These run only after a successful save, so the penalty charge, the RT data
                    // and the booking's penalty list all refer to the stored record.
                    provider.AggiornaAddebitoPenale(cassa);
                    AggiornaDatiRT(cassa);
                    ItemCorrente.ListaPenali.Add(cassa);
                }
                // Clearing the penalty and disabling its entry is done here so the same penalty
                // cannot be issued twice.
                PenaleCorrente = new Penale();
                swPenaleAbilitata = false;
            }
            else
                MessageBox.Show("Dati incompleti!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
    }
}
