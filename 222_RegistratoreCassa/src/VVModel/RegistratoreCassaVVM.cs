/*
 * Drives the fiscal cash registers from every register screen, holding the chosen register, the
 * settings lists and the fields that each function screen binds to. Most register operations go
 * through Esegui, which calls Rt.RegistratoreCassaFunzioni with the chosen register and shows the
 * answer in Esito and in a message box. Refunds are the exception: CreaStorno builds a whole RS
 * document that goes to Rt.RegistratoreCassa. Screens open and close through InfoPage with the
 * ListaUC stack, and the settings and paperless-receipt screens read and save their rows through
 * the provider, reloading the list after each change. ListaUC and the UC fields are set from
 * outside; the constructor only loads the registers and sets the default dates.
 */
using Libreria;
using LibreriaModelStampe.Model;
using RegistratoreCassa.DataAccess;
using RegistratoreCassa.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Rt = LibreriaStampe.RegistratoreCassa.Metodi;

namespace RegistratoreCassa.VVModel
{
    /// <summary>
    /// View model shared by every screen of the fiscal registers: the register chosen in the
    /// main control, the lists of the settings screens and the fields of the register functions.
    /// Every command to a register goes through LibreriaStampe (RegistratoreCassaFunzioni).
    /// </summary>
    public class RegistratoreCassaVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// The only data source: registers, VAT codes, payment types, receipt rows and mail
        /// accounts are read and saved through it.
        /// </summary>
        private readonly RegistratoreCassaProvider provider;
        private Stampantiruoli stampantiruoli;
        private DateTime? datart;
        private TimeSpan? orart;
        private ObservableCollection<Datirt> listadatirt;
        /// <summary>
        /// Starts as an empty list, so the Count checks in EseguiStorno and NuovoRigoStorno work
        /// before StornoDocumento replaces it.
        /// </summary>
        private ObservableCollection<MovimentiStorno> listastorno = new ObservableCollection<MovimentiStorno>();
        private MovimentiStorno stornocorrente;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The stack of shown controls that InfoPage.VediPage and EsciPage receive; nothing in this
        /// class creates it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// The main control; SelezionaRegistratore does nothing until it is set.
        /// </summary>
        public UCRegistratoreCassa UCRT;
        public UCRegistratoreCassaAbilitaCustom UCAC;
        public UCRegistratoreCassaAbilitaEpson UCAE;
        public UCRegistratoreCassaAbilitaHydra UCAH;
        public UCRegistratoreCassaAbilitaOlivetti UCAO;
        public UCRegistratoreCassaAnnullamento UCAN;
        public UCRegistratoreCassaCambiodataora UCCD;
        public UCRegistratoreCassaCodiciIVA UCCI;
        public UCRegistratoreCassaDematerializzazioneScontrino UCDS;
        public UCRegistratoreCassaGiornaleElettronico UCGE;
        public UCRegistratoreCassaLotteria UCLT;
        public UCRegistratoreCassaRistampaChiusura UCSC;
        public UCRegistratoreCassaRistampaInvioRT UCSI;
        public UCRegistratoreCassaStampanti UCST;
        public UCRegistratoreCassaStorno UCRTS;

        public RegistratoreCassaVVM(RegistratoreCassaProvider provider)
        {
            this.provider = provider;
            ListaRegistratori = provider.LeggiRegistratoreCassa();
            // The first register read becomes the default choice, or null when there is none,
            // which makes Esegui refuse every operation.
            Stampantiruoli = ListaRegistratori.FirstOrDefault();
            DataComputer = DateTime.Today;
            OraComputer = DateTime.Now.TimeOfDay;
            DataDocumento = DateTime.Today;
            DataInizio = DateTime.Today;
            DataFine = DateTime.Today;
            TipoPdf = "N";
        }

        #region Properties
        public ObservableCollection<Stampantiruoli> ListaRegistratori { get; set; }
        /// <summary>
        /// Setters that call OnPropertyChanged update a bound view when code changes them; the
        /// plain auto-properties such as DataComputer raise nothing.
        /// </summary>
        public Stampantiruoli Stampantiruoli { get => stampantiruoli; set { stampantiruoli = value; OnPropertyChanged(nameof(Stampantiruoli)); } }
        public bool swImportoZero { get; set; }
        public bool swStornoAcconto { get; set; }
        public DateTime? DataRT { get => datart; set { datart = value; OnPropertyChanged(nameof(DataRT)); } }
        public TimeSpan? OraRT { get => orart; set { orart = value; OnPropertyChanged(nameof(OraRT)); } }
        public DateTime? DataComputer { get; set; }
        public TimeSpan? OraComputer { get; set; }
        /// <summary>The receipt a void, a refund or a reprint refers to.</summary>
        public DateTime? DataDocumento { get; set; }
        public int NumeroChiusura { get; set; }
        public int NumeroScontrino { get; set; }
        public string CodiceLotteria { get; set; }
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public string Comando { get; set; }
        public string Esito { get => esito; set { esito = value; OnPropertyChanged(nameof(Esito)); } }
        private string esito;
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<Tipiincassi> ListaTipiIncassi { get; set; }
        public ObservableCollection<Datirt> ListaDatiRT { get => listadatirt; set { listadatirt = value; OnPropertyChanged(nameof(ListaDatiRT)); } }
        /// <summary>N receipts without PDF, S with PDF (in the dates), E with PDF not yet e-mailed.</summary>
        public string TipoPdf { get; set; }
        /// <summary>
        /// Default origin passed to LeggiDatiRT when the paperless-receipt rows are loaded.
        /// </summary>
        public string Provenienza { get; set; } = "M";
        public string IndirizzoEmail { get; set; }
        public ObservableCollection<MovimentiStorno> ListaStorno { get => listastorno; set { listastorno = value; OnPropertyChanged(nameof(ListaStorno)); } }
        public MovimentiStorno StornoCorrente { get => stornocorrente; set { stornocorrente = value; OnPropertyChanged(nameof(StornoCorrente)); } }
        #endregion

        private void OnPropertyChanged(string name) => PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(name));

        #region Register
        /// <summary>
        /// Shows the enabling buttons of the chosen register's make only.
        /// </summary>
        public void SelezionaRegistratore()
        {
            // Both the control and a register are needed, so an early call or an empty register
            // list leaves the buttons as they are.
            if (UCRT == null || Stampantiruoli == null) return;
            string tipo = Stampantiruoli.RTTipo;
            // Each make matches one or two type codes. For example, "HWSRT" shows only the Hydra
            // button, while "CUSRT" shows the Custom enabling button and the 1015 and 6402
            // buttons.
            UCRT.btnCustomAbilita.Visibility = Visibile(tipo == "CUSRT" || tipo == "CWSRT");
            UCRT.btnCustom1015.Visibility = Visibile(tipo == "CUSRT" || tipo == "CWSRT");
            UCRT.btnCustom6402.Visibility = Visibile(tipo == "CUSRT" || tipo == "CWSRT");
            UCRT.btnHydraAbilita.Visibility = Visibile(tipo == "HYDRT" || tipo == "HWSRT");
            UCRT.btnEpsonAbilita.Visibility = Visibile(tipo == "EPSRT");
            UCRT.btnOlivettiAbilita.Visibility = Visibile(tipo == "OLIRT" || tipo == "OWSRT");
        }

        /// <summary>
        /// Collapsed rather than Hidden, so the buttons of the other makes take no space in the
        /// layout.
        /// </summary>
        private static Visibility Visibile(bool sw) => sw ? Visibility.Visible : Visibility.Collapsed;

        /// <summary>
        /// Sends one operation to the chosen register and shows its answer; null when no register
        /// is chosen.
        /// </summary>
        internal RispostaRT Esegui(string operazione, string rt = "")
        {
            // Without a register nothing is sent, and callers get null. This is why EseguiComando
            // and LeggiDataRT check the answer.
            if (Stampantiruoli == null)
            {
                MessageBox.Show("Selezionare il registratore di cassa", InfoGlobali.TitoloMessaggio);
                return null;
            }
            RispostaRT risposta = Rt.RegistratoreCassaFunzioni(operazione, Stampantiruoli, rt, DateTime.Today);
            // An empty Risposta counts as success; any text is the register's error or message and
            // is shown as it stands.
            Esito = string.IsNullOrEmpty(risposta.Risposta) ? "Operazione eseguita" : risposta.Risposta;
            MessageBox.Show(Esito, InfoGlobali.TitoloMessaggio);
            return risposta;
        }

        /// <summary>
        /// The reference of a receipt as RegistratoreCassaFunzioni reads it for a void: closure and
        /// receipt number in four digits, the date dd/MM/yyyy, the serial in 11 characters, then
        /// the lottery code when there is one.
        /// </summary>
        public string RiferimentoScontrino()
        {
            // Closure 12 and receipt 345 give "00120345", then the ten characters of the date. A
            // serial "AB" becomes "AB" plus nine spaces, a longer one is cut to 11 characters, and
            // numbers above 9999 print all their digits. A missing date falls back to today.
            return NumeroChiusura.ToString("0000") + NumeroScontrino.ToString("0000")
                + DataDocumento.GetValueOrDefault(DateTime.Today).ToString("dd/MM/yyyy")
                + (Stampantiruoli?.RTMatricola ?? string.Empty).PadRight(11).Substring(0, 11)
                + (CodiceLotteria ?? string.Empty);
        }

        public void RapportoRC() => Esegui("RG");

        public void ChiusuraRC()
        {
            // The daily closure is sent only after a Yes, since it closes the register's fiscal
            // day.
            if (MessageBox.Show("Confermi la chiusura giornaliera?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) == MessageBoxResult.Yes)
                Esegui("CG");
        }

        /// <summary>Reads the register's state, which tells the transmissions still pending.</summary>
        public void InviiSospesi() => Esegui("RT");

        public void InvioCorrispettiviSospesi() => Esegui("IC");

        public void RistampaInviiRT() => InfoPage.VediPage<UCRegistratoreCassaRistampaInvioRT>(ListaUC, this);

        public void AnnullamentoDocumento() => InfoPage.VediPage<UCRegistratoreCassaAnnullamento>(ListaUC, this);

        public void StornoDocumento()
        {
            // A fresh list on each opening, so rows of an earlier refund do not carry into the new
            // one.
            ListaStorno = new ObservableCollection<MovimentiStorno>();
            InfoPage.VediPage<UCRegistratoreCassaStorno>(ListaUC, this);
        }

        /// <summary>Resets the document left open on the register.</summary>
        public void btnAnnulloCorrente() => Esegui("R");

        public void AperturaCassettoRC() => Esegui("A");

        public void GiornaleElettronico() => InfoPage.VediPage<UCRegistratoreCassaGiornaleElettronico>(ListaUC, this);

        public void StampaChiusura() => InfoPage.VediPage<UCRegistratoreCassaRistampaChiusura>(ListaUC, this);

        public void GestioneLotteria() => InfoPage.VediPage<UCRegistratoreCassaLotteria>(ListaUC, this);

        public void DematerializzazioneScontrino()
        {
            CaricaDatiDematerializzazioneScontrino();
            InfoPage.VediPage<UCRegistratoreCassaDematerializzazioneScontrino>(ListaUC, this);
        }

        /// <summary>Flushes the documents left pending after a register error.</summary>
        public void FuoriServizio() => Esegui("FC");

        public void CambioData()
        {
            DataComputer = DateTime.Today;
            // Seconds are dropped, so the time shown matches the hour and minute format of the
            // date change.
            OraComputer = new TimeSpan(DateTime.Now.Hour, DateTime.Now.Minute, 0);
            InfoPage.VediPage<UCRegistratoreCassaCambiodataora>(ListaUC, this);
        }

        /// <summary>Error 1015 asks for the pending transmissions to be sent.</summary>
        public void Errore1015() => Esegui("IC");

        /// <summary>Opens the register log that RegistratoriCassaRT appends to.</summary>
        public void VisualizzaLog()
        {
            // The path is built from the current directory, so it depends on where the process was
            // started.
            string log = Path.Combine(Environment.CurrentDirectory, "Eseguibili", "RegistratoriCassaRT", "logrt.txt");
            if (!File.Exists(log))
            {
                MessageBox.Show("Log non presente: " + log, InfoGlobali.TitoloMessaggio);
                return;
            }
            // UseShellExecute hands the file to the program registered for it; without it,
            // Process.Start would try to run the text file.
            Process.Start(new ProcessStartInfo(log) { UseShellExecute = true });
        }

        public void EseguiComando()
        {
            if (string.IsNullOrWhiteSpace(Comando))
            {
                MessageBox.Show("Indicare il comando", InfoGlobali.TitoloMessaggio);
                return;
            }
            // Esegui has already shown Risposta in its message box. When the register also returns
            // data, that data replaces Esito so it stays on screen.
            RispostaRT risposta = Esegui("CMD", Comando);
            if (risposta != null && !string.IsNullOrEmpty(risposta.RispostaDatiRT)) Esito = risposta.RispostaDatiRT;
        }

        public void CustomAbilita() => InfoPage.VediPage<UCRegistratoreCassaAbilitaCustom>(ListaUC, this);
        public void HydraAbilita() => InfoPage.VediPage<UCRegistratoreCassaAbilitaHydra>(ListaUC, this);
        public void EpsonAbilita() => InfoPage.VediPage<UCRegistratoreCassaAbilitaEpson>(ListaUC, this);
        public void OlivettiAbilita() => InfoPage.VediPage<UCRegistratoreCassaAbilitaOlivetti>(ListaUC, this);

        public void RichiamoCodiciIVA()
        {
            CaricaIdVat();
            InfoPage.VediPage<UCRegistratoreCassaCodiciIVA>(ListaUC, this);
        }

        public void RichiamoTipiIncassi()
        {
            ListaTipiIncassi = provider.LeggiTipiIncassi();
            OnPropertyChanged(nameof(ListaTipiIncassi));
            // The payment types share the VAT codes screen, so this loads them and then opens that
            // screen through RichiamoCodiciIVA.
            RichiamoCodiciIVA();
        }

        public void RichiamoStampanti()
        {
            // Reloads the registers from the provider, which drops any unsaved edits in the list.
            ListaRegistratori = provider.LeggiRegistratoreCassa();
            OnPropertyChanged(nameof(ListaRegistratori));
            InfoPage.VediPage<UCRegistratoreCassaStampanti>(ListaUC, this);
        }

        /// <summary>Asks the Epson register to download its firmware update.</summary>
        public void DownloadAggiornamentoEpson() => Esegui("CMD", Comando ?? string.Empty);

        public void ChiudiPagina() => InfoPage.EsciPage(ListaUC);
        #endregion

        #region Enabling
        /// <summary>
        /// Each make's enabling sends the register's own command, typed in Comando, to the chosen
        /// register (the Hydra's two options ride on it as flags 1/0).
        /// </summary>
        public void EseguiAbilitaCustom() => EseguiComando();
        public void EseguiAbilitaEpson() => EseguiComando();
        public void EseguiAbilitaOlivetti() => EseguiComando();

        public void EseguiAbilitaHydra()
        {
            // An empty command falls to EseguiComando for its message. Otherwise the two flags are
            // added: Comando "X" with swImportoZero on and swStornoAcconto off sends "X10".
            if (string.IsNullOrWhiteSpace(Comando)) { EseguiComando(); return; }
            Esegui("CMD", Comando + (swImportoZero ? "1" : "0") + (swStornoAcconto ? "1" : "0"));
        }
        #endregion

        #region Void, refund, date
        public void EseguiAnnullamendo()
        {
            // Only the receipt number and the date are checked, so closure 0 still goes into the
            // reference.
            if (NumeroScontrino == 0 || DataDocumento == null)
            {
                MessageBox.Show("Indicare data, chiusura e numero dello scontrino", InfoGlobali.TitoloMessaggio);
                return;
            }
            Esegui("AN", RiferimentoScontrino());
        }

        /// <summary>
        /// A refund of the rows entered against the receipt of the reference: the rows go to the
        /// register as an RS document, each at the register's VAT department of its code.
        /// </summary>
        public void EseguiStorno()
        {
            // A register is required here as well, because CreaStorno reads its type, address and
            // serial without null checks.
            if (NumeroScontrino == 0 || ListaStorno.Count == 0 || Stampantiruoli == null)
            {
                MessageBox.Show("Indicare lo scontrino e le righe da stornare", InfoGlobali.TitoloMessaggio);
                return;
            }
            LibreriaModelStampe.Model.RegistratoreCassa scontrino = CreaStorno();
            RispostaRT risposta = Rt.RegistratoreCassa(scontrino);
            Esito = string.IsNullOrEmpty(risposta.Risposta) ? "Operazione eseguita" : risposta.Risposta;
            MessageBox.Show(Esito, InfoGlobali.TitoloMessaggio);
        }

        public LibreriaModelStampe.Model.RegistratoreCassa CreaStorno()
        {
            var scontrino = new LibreriaModelStampe.Model.RegistratoreCassa();
            scontrino.TipoMovimento = "RS";
            // RTTipo must be the exact name of a TipoRegistratoreCassa member, or Enum.Parse
            // throws. A port that is not numeric makes Convert.ToInt32 throw too.
            scontrino.TipoRegistratore = (TipoRegistratoreCassa)Enum.Parse(typeof(TipoRegistratoreCassa), Stampantiruoli.RTTipo);
            scontrino.IndirizzoIP = Stampantiruoli.RTIndirizzoIP;
            if (!string.IsNullOrWhiteSpace(Stampantiruoli.RTPorta)) scontrino.PortaIndirizzoIP = Convert.ToInt32(Stampantiruoli.RTPorta);
            scontrino.ModelloRT = Stampantiruoli.RTModello;
            scontrino.Matricola = Stampantiruoli.RTMatricola;
            // The refund itself is dated today, while DataScontrino, ChiusuraScontrino and
            // NumeroScontrino point to the receipt being refunded.
            scontrino.DataDocumento = DateTime.Today;
            scontrino.DataScontrino = DataDocumento.GetValueOrDefault(DateTime.Today);
            scontrino.ChiusuraScontrino = NumeroChiusura;
            scontrino.NumeroScontrino = NumeroScontrino;
            // Each row becomes one unit whose price and total are its amount. Its department comes
            // from LeggiIdvat for the register's serial and the row's VAT code, or 0 when the row
            // has no code.
            scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>(ListaStorno.Select(x => new RegistratoreCassaDettaglio
            {
                TipoRigo = "A", DescrizioneRigo = x.Descrizione ?? string.Empty, Quantita = 1,
                PrezzoUnitario = x.Importo, Totale = x.Importo, CodiceIVA = x.CodiceIva,
                RepartoIva = string.IsNullOrEmpty(x.CodiceIva) ? 0 : Rt.LeggiIdvat(Stampantiruoli.RTMatricola ?? string.Empty, x.CodiceIva)
            }));
            // The refund total is the sum of the rows and is settled as one cash payment of type 1
            // for the whole amount.
            scontrino.TotaleDocumento = ListaStorno.Sum(x => x.Importo);
            scontrino.ListaIncassi = new ObservableCollection<RegistratoreCassaIncasso> { new RegistratoreCassaIncasso { ImportoIncasso = scontrino.TotaleDocumento, TipoIncasso = 1, DescrizioneIncasso = "CONTANTI" } };
            return scontrino;
        }

        public void NuovoRigoStorno()
        {
            // Row numbers 1, 2 and 5 give 6 and an empty list gives 1. The new row becomes current
            // and joins the list at once, so the grid shows it for editing.
            StornoCorrente = new MovimentiStorno { Rigo = ListaStorno.Count == 0 ? 1 : ListaStorno.Max(x => x.Rigo) + 1 };
            ListaStorno.Add(StornoCorrente);
        }

        /// <summary>Drops the rows left with no description and no amount.</summary>
        public void SalvaStorno()
        {
            // ToList takes a copy first, because removing from the collection while it is being
            // enumerated would throw. The current row is kept even when it is still blank.
            foreach (MovimentiStorno riga in ListaStorno.Where(x => string.IsNullOrEmpty(x.Descrizione) && x.Importo == 0 && x != StornoCorrente).ToList())
                ListaStorno.Remove(riga);
        }

        public void ModificaStorno(object riga)
        {
            if (riga is MovimentiStorno m) StornoCorrente = m;
        }

        public void CancellaStorno()
        {
            if (StornoCorrente == null) return;
            ListaStorno.Remove(StornoCorrente);
            int n = 1;
            // Renumbers after a removal: deleting row 2 of 1, 2, 3 leaves 1 and 2.
            foreach (MovimentiStorno riga in ListaStorno) riga.Rigo = n++;
            StornoCorrente = null;
        }

        /// <summary>Sets the register's date and time (a display command with the new date).</summary>
        public void EseguiCambioData()
        {
            if (DataRT == null || OraRT == null)
            {
                MessageBox.Show("Indicare data e ora", InfoGlobali.TitoloMessaggio);
                return;
            }
            // The day of DataRT plus the OraRT time; 14:30 on the chosen day is sent after Comando
            // as ten digits in ddMMyyHHmm.
            DateTime nuova = DataRT.Value.Date + OraRT.Value;
            if (MessageBox.Show("Confermi la nuova data " + nuova.ToString("dd/MM/yyyy HH:mm") + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo) == MessageBoxResult.Yes)
                Esegui("CMD", (Comando ?? string.Empty) + nuova.ToString("ddMMyyHHmm"));
        }

        /// <summary>Reads the register's state and takes its last closure date.</summary>
        public void LeggiDataRT()
        {
            RispostaRT risposta = Esegui("RT");
            if (risposta == null) return;
            // DateTime.MinValue stands for an answer without a closure date, and the fields are
            // then left as they were.
            if (risposta.DataUltimaChiusura != DateTime.MinValue)
            {
                DataRT = risposta.DataUltimaChiusura.Date;
                OraRT = risposta.DataUltimaChiusura.TimeOfDay;
            }
        }
        #endregion

        #region VAT codes, payments, printers
        public void CaricaIdVat()
        {
            ListaCodiciIva = provider.LeggiCodicIVA();
            // The parameter key is the serial padded to 11 characters followed by the VAT code:
            // serial "AB" with code "22" gives "AB", nine spaces, "22". Unlike
            // RiferimentoScontrino, a longer serial is not cut.
            string matricola = (Stampantiruoli?.RTMatricola ?? string.Empty).PadRight(11);
            ObservableCollection<Tabellaparametri> rtiva = provider.LeggiTabellaCodicIVA();
            foreach (Codiciiva cd in ListaCodiciIva)
            {
                Tabellaparametri t = rtiva.FirstOrDefault(x => x.Codice == matricola + cd.Codice);
                // Codes with no matching parameter, or with a value that is not an integer, keep
                // the IdVAT they were read with.
                if (t != null && int.TryParse(t.Valori, out int idvat)) cd.IdVAT = idvat;
            }
            OnPropertyChanged(nameof(ListaCodiciIva));
        }

        public void AggiornaCodiceIVA()
        {
            // The codes are always saved, but the register's own VAT table and departments only
            // when a register is chosen. Payment types are saved only if RichiamoTipiIncassi
            // loaded them.
            provider.AggiornaCodiciIva(ListaCodiciIva);
            if (Stampantiruoli != null)
            {
                provider.AggiornaCodiciIva(Stampantiruoli.RTMatricola ?? string.Empty, ListaCodiciIva);
                provider.AggiornaRepartoStrutture(Stampantiruoli.RTMatricola ?? string.Empty, ListaCodiciIva);
            }
            if (ListaTipiIncassi != null) provider.AggiornaTipiIncassi(ListaTipiIncassi);
            MessageBox.Show("Aggiornamento eseguito", InfoGlobali.TitoloMessaggio);
        }

        public void AggiornaStampanti()
        {
            provider.AggiornaStampanti(ListaRegistratori);
            MessageBox.Show("Aggiornamento eseguito", InfoGlobali.TitoloMessaggio);
        }
        #endregion

        #region Journal, closures, lottery
        /// <summary>Prints the electronic journal of the dates chosen (its command in Comando).</summary>
        public void EseguiGiornale() => Esegui("CMD", (Comando ?? string.Empty) + DataInizio.GetValueOrDefault(DateTime.Today).ToString("ddMMyy") + DataFine.GetValueOrDefault(DateTime.Today).ToString("ddMMyy"));

        public void LeggiDataScontrinoHWSRT() => LeggiDataRT();

        /// <summary>Downloads as PDF the receipt of the reference (Custom registers only).</summary>
        public void StampaGiornaleElettronicoPDF() => Esegui("PDF", RiferimentoPdf(DataDocumento.GetValueOrDefault(DateTime.Today), NumeroChiusura, NumeroScontrino));

        /// <summary>
        /// Three lines: the date as ddMMyyyy, then the closure and the receipt number in four
        /// digits. Closure 7 and receipt 52 give "0007" and "0052".
        /// </summary>
        internal static string RiferimentoPdf(DateTime data, int chiusura, int numero)
            => data.ToString("ddMMyyyy") + Environment.NewLine + chiusura.ToString("0000") + Environment.NewLine + numero.ToString("0000");

        public void EseguiRistampaChiusura() => Esegui("CMD", (Comando ?? string.Empty) + NumeroChiusura.ToString("0000"));

        public void EseguiRistampaInvioRT() => Esegui("CMD", (Comando ?? string.Empty) + DataDocumento.GetValueOrDefault(DateTime.Today).ToString("ddMMyy"));

        public void LotteriaAccettati() => Esegui("CMD", (Comando ?? string.Empty) + "1");
        public void LotteriaSospesi() => Esegui("CMD", (Comando ?? string.Empty) + "2");
        public void LotteriaNonAccettati() => Esegui("CMD", (Comando ?? string.Empty) + "3");
        public void LotteriaForzaInvio() => Esegui("IC");
        #endregion

        #region Paperless receipts
        public void CaricaDatiDematerializzazioneScontrino()
        {
            // Replacing ListaDatiRT raises its change, so every caller that reloads here refreshes
            // the grid.
            ListaDatiRT = provider.LeggiDatiRT(TipoPdf, DataInizio, DataFine, Provenienza);
        }

        public void LeggiPDF(int iddatirt)
        {
            Datirt riga = ListaDatiRT?.FirstOrDefault(x => x.Id == iddatirt);
            if (riga == null) return;
            // A PDF already on disk is opened locally; otherwise it is first downloaded from the
            // register.
            if (!string.IsNullOrEmpty(riga.DocumentoPDF) && File.Exists(riga.DocumentoPDF))
            {
                Process.Start(new ProcessStartInfo(riga.DocumentoPDF) { UseShellExecute = true });
                return;
            }
            ScaricaPDF(riga);
        }

        public void CancellaPDF(int iddatirt)
        {
            Datirt riga = ListaDatiRT?.FirstOrDefault(x => x.Id == iddatirt);
            if (riga == null) return;
            // The row is marked deleted, saved and the list reloaded only when the register
            // answers with no message. Esegui has already shown the outcome.
            RispostaRT risposta = Esegui("CPDF", RiferimentoPdf(riga.DataOraStampa, riga.NumeroChiusura, riga.NumeroScontrino));
            if (risposta == null || !string.IsNullOrEmpty(risposta.Risposta)) return;
            riga.swCancellato = true;
            provider.AggiornaDatiRT(riga);
            CaricaDatiDematerializzazioneScontrino();
        }

        public void ScaricaPDF()
        {
            if (ListaDatiRT == null) return;
            // ToList fixes the selection before the downloads, and the list is reloaded once after
            // every selected row has been handled.
            foreach (Datirt riga in ListaDatiRT.Where(x => x.Selezione).ToList()) ScaricaPDF(riga);
            CaricaDatiDematerializzazioneScontrino();
        }

        private void ScaricaPDF(Datirt riga)
        {
            // Calls the register directly instead of through Esegui, so there is no register check
            // and no success box. An error is shown and that row is not saved.
            RispostaRT risposta = Rt.RegistratoreCassaFunzioni("PDF", Stampantiruoli, RiferimentoPdf(riga.DataOraStampa, riga.NumeroChiusura, riga.NumeroScontrino), DateTime.Today);
            if (!string.IsNullOrEmpty(risposta.Risposta)) { MessageBox.Show(risposta.Risposta, InfoGlobali.TitoloMessaggio); return; }
            // An answer without a path keeps the row's previous path, and the row is saved in
            // either case.
            if (!string.IsNullOrEmpty(risposta.DocumentoPDF)) riga.DocumentoPDF = risposta.DocumentoPDF;
            provider.AggiornaDatiRT(riga);
        }

        /// <summary>
        /// E-mails each selected receipt's PDF to its address (or the one given), through the
        /// default account, and marks it sent.
        /// </summary>
        public void InvioEmailPdf()
        {
            if (ListaDatiRT == null) return;
            ObservableCollection<Account> account = provider.GetaAccount();
            // Mail goes only through the account AccountIniziale picks, and that account must have
            // an SMTP server.
            int? idaccount = provider.AccountIniziale(account);
            Account mittente = account.FirstOrDefault(x => x.Id == idaccount);
            if (mittente == null || string.IsNullOrEmpty(mittente.ServerSMTP))
            {
                MessageBox.Show("Nessun account di posta predefinito", InfoGlobali.TitoloMessaggio);
                return;
            }
            foreach (Datirt riga in ListaDatiRT.Where(x => x.Selezione && !string.IsNullOrEmpty(x.DocumentoPDF)).ToList())
            {
                // The row's own address comes first, then the one typed on the screen; rows with
                // neither are skipped without a message.
                string destinatario = string.IsNullOrEmpty(riga.IndirizzoEmail) ? IndirizzoEmail : riga.IndirizzoEmail;
                if (string.IsNullOrEmpty(destinatario)) continue;
                var messaggio = new MimeKit.MimeMessage();
                messaggio.From.Add(MimeKit.MailboxAddress.Parse(mittente.IndirizzoEmail));
                messaggio.To.Add(MimeKit.MailboxAddress.Parse(destinatario));
                messaggio.Subject = "Scontrino n. " + riga.ScontrinoNumero + " - " + provider.LeggiIntestatarioRT(riga.Provenienza, riga.IdProvenienza);
                var corpo = new MimeKit.BodyBuilder { TextBody = "In allegato lo scontrino n. " + riga.ScontrinoNumero };
                corpo.Attachments.Add(riga.DocumentoPDF);
                messaggio.Body = corpo.ToMessageBody();
                // Each receipt opens its own connection. SecureSocketOptions.Auto lets MailKit
                // pick SSL or STARTTLS from the port and the server, and login happens only when a
                // username is set.
                using (var smtp = new MailKit.Net.Smtp.SmtpClient())
                {
                    smtp.Connect(mittente.ServerSMTP, mittente.PortaSMTP, MailKit.Security.SecureSocketOptions.Auto);
                    if (!string.IsNullOrEmpty(mittente.Username)) smtp.Authenticate(mittente.Username, mittente.Password);
                    smtp.Send(messaggio);
                    smtp.Disconnect(true);
                }
                // A row is marked sent only after Send returns. An exception stops the loop, and
                // the rows already sent stay saved.
                riga.swEmail = true;
                riga.IndirizzoEmail = destinatario;
                provider.AggiornaDatiRT(riga);
            }
            CaricaDatiDematerializzazioneScontrino();
        }
        #endregion
    }
}
