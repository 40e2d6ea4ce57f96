/*
 * Bindable VAT settlement figures for one activity, keyed by IdAttivita: receipts, purchases,
 * sales, suspended and cash-basis amounts, the annual communication boxes and a list of receipt
 * rows. Each setter stores its value and raises a change notification under the property's name.
 * Four setters also raise a second name so that dependent displays refresh. Saldo is the only
 * computed value: its getter derives debit minus credit from TotaleDebito and TotaleCredito on
 * every read. Nothing here checks signs, ranges or consistency between related fields.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace LiquidazioneIva.Model
{
    public class DatiLiquidazioneAttivita : ZENRELORModel
    {
        /// <summary>
        /// Non-nullable, so a row whose activity has not been assigned reads 0 rather than null.
        /// </summary>
        private int idattivita;
        private decimal? imposta74ter;
        private decimal creditocosto74;
        /// <summary>
        /// The Corrispettivi fields keep separate Omaggio pairs apart from the plain imponibile and
        /// imposta figures; none is derived from another.
        /// </summary>
        private decimal? corrispettiviimponibile;
        private decimal? corrispettiviimposta;
        private decimal? corrispettiviimponibileomaggio;
        private decimal? corrispettiviimpostaomaggio;
        private decimal? corrispettiviprodottiagricoli;
        private decimal? compensazionevendite;
        private decimal? corrispettiviconferimentisoci;
        /// <summary>
        /// The Acquisti fields come mostly in imponibile/imposta pairs. A null in either half stays
        /// null and is not turned into zero.
        /// </summary>
        private decimal? acquisticeeimponibile;
        private decimal? acquisticeeimposta;
        private decimal? acquistiagricolturaterziimponibile;
        private decimal? acquistiagricolturaterziimposta;
        private decimal? acquistiimponibile;
        private decimal? acquistiimposta;
        private decimal? acquistiimponibileindetraibile;
        private decimal? acquistiimpostaindetraibile;
        private decimal? acquistiimponibileomaggio;
        private decimal? acquistiimpostaomaggio;
        private decimal? acquistiimponibileindetraibileomaggio;
        private decimal? acquistiimpostaindetraibileomaggio;
        private decimal? acquistiprorata;
        private decimal? acquistireverseimponibile;
        private decimal? acquistireverseimposta;
        private decimal? acquistiimpostasospensione;
        private decimal? acquistiimpostasospensionepagamento;
        private decimal? acquistiimpostaivacassa;
        /// <summary>
        /// The Vendite fields follow the same pairing. Their Sospensione group also has Corrente
        /// and Precedente pairs held beside the overall values.
        /// </summary>
        private decimal? venditeivateorica;
        private decimal? venditeceeimponibile;
        private decimal? venditeceeimposta;
        private decimal? venditeprodottiagricoli;
        private decimal? venditeconferimentisoci;
        private decimal? venditeimponibile;
        private decimal? venditeimposta;
        private decimal? venditeimponibileomaggio;
        private decimal? venditeimpostaomaggio;
        private decimal? venditeimpostasospensione;
        private decimal? venditeimpostasospensioneincasso;
        private decimal? venditeimpostaivacassa;
        private decimal? venditeimponibilesospensione;
        private decimal? venditeimponibilesospensionecorrente;
        private decimal? venditeimpostasospensionecorrente;
        private decimal? venditeimponibilesospensioneprecedente;
        private decimal? venditeimpostasospensioneprecedente;
        private decimal? venditeimponibileivapercassacorrente;
        private decimal? venditeimponibileivapercassaprecedente;
        private decimal? acquistiimponibileivapercassacorrente;
        private decimal? acquistiimponibileivapercassaprecedente;
        private decimal? venditesplitpayment;
        /// <summary>
        /// Backing fields for the two totals that Saldo is computed from.
        /// </summary>
        private decimal? totalecredito;
        private decimal? totaledebito;
        private decimal? cd11operazioniattive;
        private decimal? cd12operazioniattivenonimponibili;
        private decimal? cd13operazioniattiveesenti;
        private decimal? cd14operazioniattivecessioniintra;
        private decimal? cd15operazioniattivebenistrumentali;
        private decimal? cd21operazionipassive;
        private decimal? cd22operazionipassivenonimponibili;
        private decimal? cd23operazionipassiveesenti;
        private decimal? cd24operazionipassiveacquistiintra;
        private decimal? cd25operazionipassivebenistrumentali;
        private decimal? cd31oroargentoimponibile;
        private decimal? cd32oroargentoimposta;
        private decimal? cd33rottamiimponibile;
        private decimal? cd34rottamiimposta;
        private decimal? cd4ivaesigibile;
        private decimal? cd5ivadovuta;
        /// <summary>
        /// The Saldo getter overwrites this on every read, so whatever the setter stored lasts only
        /// until the next read.
        /// </summary>
        private decimal? saldo;

        public int IdAttivita { get { return idattivita; } set { idattivita = value; OnPropertyChanged("IdAttivita"); } }

        /// <summary>
        /// Imposta74Ter is nullable but CreditoCosto74 is a plain decimal that reads 0 when unset.
        /// Adding the two yields null whenever Imposta74Ter is null, because lifted decimal
        /// arithmetic propagates null.
        /// </summary>
        public decimal? Imposta74Ter { get { return imposta74ter; } set { imposta74ter = value; OnPropertyChanged("Imposta74Ter"); } }
        public decimal CreditoCosto74 { get { return creditocosto74; } set { creditocosto74 = value; OnPropertyChanged("CreditoCosto74"); } }
        
        /// <summary>
        /// Every Corrispettivi amount is a decimal?, and C# lifted arithmetic turns any sum
        /// containing a null into null. For example, CorrispettiviImponibile + CorrispettiviImposta
        /// stays null until both halves are set.
        /// </summary>
        public decimal? CorrispettiviImponibile { get { return corrispettiviimponibile; } set { corrispettiviimponibile = value; OnPropertyChanged("CorrispettiviImponibile"); } }
        public decimal? CorrispettiviImposta { get { return corrispettiviimposta; } set { corrispettiviimposta = value; OnPropertyChanged("CorrispettiviImposta"); } }
        public decimal? CorrispettiviImponibileOmaggio { get { return corrispettiviimponibileomaggio; } set { corrispettiviimponibileomaggio = value; OnPropertyChanged("CorrispettiviImponibileOmaggio"); } }
        public decimal? CorrispettiviImpostaOmaggio { get { return corrispettiviimpostaomaggio; } set { corrispettiviimpostaomaggio = value; OnPropertyChanged("CorrispettiviImpostaOmaggio"); } }
        public decimal? CorrispettiviProdottiAgricoli { get { return corrispettiviprodottiagricoli; } set { corrispettiviprodottiagricoli = value; OnPropertyChanged("CorrispettiviProdottiAgricoli"); } }
        /// <summary>
        /// CompensazioneVendite is stored and notified on its own; no setter in this class updates
        /// another amount.
        /// </summary>
        public decimal? CompensazioneVendite { get { return compensazionevendite; } set { compensazionevendite = value; OnPropertyChanged("CompensazioneVendite"); } }
        public decimal? CorrispettiviConferimentiSoci { get { return corrispettiviconferimentisoci; } set { corrispettiviconferimentisoci = value; OnPropertyChanged("CorrispettiviConferimentiSoci"); } }

        /// <summary>
        /// The Acquisti properties map one to one onto their fields. Each setter raises only its
        /// own name, so no other property here is refreshed when a purchase figure changes.
        /// </summary>
        public decimal? AcquistiCeeImponibile { get { return acquisticeeimponibile; } set { acquisticeeimponibile = value; OnPropertyChanged("AcquistiCeeImponibile"); } }
        public decimal? AcquistiCeeImposta { get { return acquisticeeimposta; } set { acquisticeeimposta = value; OnPropertyChanged("AcquistiCeeImposta"); } }
        public decimal? AcquistiAgricolturaTerziImponibile { get { return acquistiagricolturaterziimponibile; } set { acquistiagricolturaterziimponibile = value; OnPropertyChanged("AcquistiAgricolturaTerziImponibile"); } }
        public decimal? AcquistiAgricolturaTerziImposta { get { return acquistiagricolturaterziimposta; } set { acquistiagricolturaterziimposta = value; OnPropertyChanged("AcquistiAgricolturaTerziImposta"); } }
        public decimal? AcquistiImponibile { get { return acquistiimponibile; } set { acquistiimponibile = value; OnPropertyChanged("AcquistiImponibile"); } }
        public decimal? AcquistiImposta { get { return acquistiimposta; } set { acquistiimposta = value; OnPropertyChanged("AcquistiImposta"); } }
        /// <summary>
        /// The Indetraibile and IndetraibileOmaggio amounts are separate properties from the plain
        /// ones. A figure set here is not reflected in AcquistiImponibile or AcquistiImposta.
        /// </summary>
        public decimal? AcquistiImponibileIndetraibile { get { return acquistiimponibileindetraibile; } set { acquistiimponibileindetraibile = value; OnPropertyChanged("AcquistiImponibileIndetraibile"); } }
        public decimal? AcquistiImpostaIndetraibile { get { return acquistiimpostaindetraibile; } set { acquistiimpostaindetraibile = value; OnPropertyChanged("AcquistiImpostaIndetraibile"); } }
        public decimal? AcquistiImponibileOmaggio { get { return acquistiimponibileomaggio; } set { acquistiimponibileomaggio = value; OnPropertyChanged("AcquistiImponibileOmaggio"); } }
        public decimal? AcquistiImpostaOmaggio { get { return acquistiimpostaomaggio; } set { acquistiimpostaomaggio = value; OnPropertyChanged("AcquistiImpostaOmaggio"); } }
        public decimal? AcquistiImponibileIndetraibileOmaggio { get { return acquistiimponibileindetraibileomaggio; } set { acquistiimponibileindetraibileomaggio = value; OnPropertyChanged("AcquistiImponibileIndetraibileOmaggio"); } }
        public decimal? AcquistiImpostaIndetraibileOmaggio { get { return acquistiimpostaindetraibileomaggio; } set { acquistiimpostaindetraibileomaggio = value; OnPropertyChanged("AcquistiImpostaIndetraibileOmaggio"); } }
        /// <summary>
        /// AcquistiProrata is a single nullable value with no paired imposta and no range check.
        /// </summary>
        public decimal? AcquistiProrata { get { return acquistiprorata; } set { acquistiprorata = value; OnPropertyChanged("AcquistiProrata"); } }
        public decimal? AcquistiReverseImponibile { get { return acquistireverseimponibile; } set { acquistireverseimponibile = value; OnPropertyChanged("AcquistiReverseImponibile"); } }
        public decimal? AcquistiReverseImposta { get { return acquistireverseimposta; } set { acquistireverseimposta = value; OnPropertyChanged("AcquistiReverseImposta"); } }
        /// <summary>
        /// The Sospensione, SospensionePagamento and IvaCassa purchase taxes are stored
        /// independently; no setter ties one to another.
        /// </summary>
        public decimal? AcquistiImpostaSospensione { get { return acquistiimpostasospensione; } set { acquistiimpostasospensione = value; OnPropertyChanged("AcquistiImpostaSospensione"); } }
        public decimal? AcquistiImpostaSospensionePagamento { get { return acquistiimpostasospensionepagamento; } set { acquistiimpostasospensionepagamento = value; OnPropertyChanged("AcquistiImpostaSospensionePagamento"); } }
        public decimal? AcquistiImpostaIvaCassa { get { return acquistiimpostaivacassa; } set { acquistiimpostaivacassa = value; OnPropertyChanged("AcquistiImpostaIvaCassa"); } }

        /// <summary>
        /// VenditeIvaTeorica is stored as given; nothing here compares it with VenditeImposta.
        /// </summary>
        public decimal? VenditeIvaTeorica { get { return venditeivateorica; } set { venditeivateorica = value; OnPropertyChanged("VenditeIvaTeorica"); } }
        public decimal? VenditeCeeImponibile { get { return venditeceeimponibile; } set { venditeceeimponibile = value; OnPropertyChanged("VenditeCeeImponibile"); } }
        public decimal? VenditeCeeImposta { get { return venditeceeimposta; } set { venditeceeimposta = value; OnPropertyChanged("VenditeCeeImposta"); } }
        public decimal? VenditeProdottiAgricoli { get { return venditeprodottiagricoli; } set { venditeprodottiagricoli = value; OnPropertyChanged("VenditeProdottiAgricoli"); } }
        public decimal? VenditeConferimentiSoci { get { return venditeconferimentisoci; } set { venditeconferimentisoci = value; OnPropertyChanged("VenditeConferimentiSoci"); } }
        /// <summary>
        /// VenditeImponibile and VenditeImposta are independent values. Setting one leaves the
        /// other unchanged, and Saldo too, since Saldo reads only the two totals.
        /// </summary>
        public decimal? VenditeImponibile { get { return venditeimponibile; } set { venditeimponibile = value; OnPropertyChanged("VenditeImponibile"); } }
        public decimal? VenditeImposta { get { return venditeimposta; } set { venditeimposta = value; OnPropertyChanged("VenditeImposta"); } }
        public decimal? VenditeImponibileOmaggio { get { return venditeimponibileomaggio; } set { venditeimponibileomaggio = value; OnPropertyChanged("VenditeImponibileOmaggio"); } }
        public decimal? VenditeImpostaOmaggio { get { return venditeimpostaomaggio; } set { venditeimpostaomaggio = value; OnPropertyChanged("VenditeImpostaOmaggio"); } }
        public decimal? VenditeImpostaSospensione { get { return venditeimpostasospensione; } set { venditeimpostasospensione = value; OnPropertyChanged("VenditeImpostaSospensione"); } }
        public decimal? VenditeImpostaSospensioneIncasso { get { return venditeimpostasospensioneincasso; } set { venditeimpostasospensioneincasso = value; OnPropertyChanged("VenditeImpostaSospensioneIncasso"); } }
        public decimal? VenditeImpostaIvaCassa { get { return venditeimpostaivacassa; } set { venditeimpostaivacassa = value; OnPropertyChanged("VenditeImpostaIvaCassa"); } }
        public decimal? VenditeImponibileSospensione { get { return venditeimponibilesospensione; } set { venditeimponibilesospensione = value; OnPropertyChanged("VenditeImponibileSospensione"); } }
        /// <summary>
        /// The Corrente and Precedente pairs sit beside VenditeImponibileSospensione and
        /// VenditeImpostaSospensione, with no check that they add up to them.
        /// </summary>
        public decimal? VenditeImponibileSospensioneCorrente { get { return venditeimponibilesospensionecorrente; } set { venditeimponibilesospensionecorrente = value; OnPropertyChanged("VenditeImponibileSospensioneCorrente"); } }
        public decimal? VenditeImpostaSospensioneCorrente { get { return venditeimpostasospensionecorrente; } set { venditeimpostasospensionecorrente = value; OnPropertyChanged("VenditeImpostaSospensioneCorrente"); } }
        public decimal? VenditeImponibileSospensionePrecedente { get { return venditeimponibilesospensioneprecedente; } set { venditeimponibilesospensioneprecedente = value; OnPropertyChanged("VenditeImponibileSospensionePrecedente"); } }
        public decimal? VenditeImpostaSospensionePrecedente { get { return venditeimpostasospensioneprecedente; } set { venditeimpostasospensioneprecedente = value; OnPropertyChanged("VenditeImpostaSospensionePrecedente"); } }
        /// <summary>
        /// The IvaPerCassa pairs for both Vendite and Acquisti sit together here. Only the
        /// imponibile is split into Corrente and Precedente; the matching taxes are the single
        /// VenditeImpostaIvaCassa and AcquistiImpostaIvaCassa values.
        /// </summary>
        public decimal? VenditeImponibileIvaPerCassaCorrente { get { return venditeimponibileivapercassacorrente; } set { venditeimponibileivapercassacorrente = value; OnPropertyChanged("VenditeImponibileIvaPerCassaCorrente"); } }
        public decimal? VenditeImponibileIvaPerCassaPrecedente { get { return venditeimponibileivapercassaprecedente; } set { venditeimponibileivapercassaprecedente = value; OnPropertyChanged("VenditeImponibileIvaPerCassaPrecedente"); } }
        public decimal? AcquistiImponibileIvaPerCassaCorrente { get { return acquistiimponibileivapercassacorrente; } set { acquistiimponibileivapercassacorrente = value; OnPropertyChanged("AcquistiImponibileIvaPerCassaCorrente"); } }
        public decimal? AcquistiImponibileIvaPerCassaPrecedente { get { return acquistiimponibileivapercassaprecedente; } set { acquistiimponibileivapercassaprecedente = value; OnPropertyChanged("AcquistiImponibileIvaPerCassaPrecedente"); } }
        /// <summary>
        /// A single nullable amount, with no imponibile/imposta split.
        /// </summary>
        public decimal? VenditeSplitPayment { get { return venditesplitpayment; } set { venditesplitpayment = value; OnPropertyChanged("VenditeSplitPayment"); } }

        /// <summary>
        /// Also raising Saldo makes listeners re-read it, because Saldo is derived from this total
        /// and has no notification of its own when the totals change. Example: with TotaleDebito at
        /// 500, moving TotaleCredito from 200 to 300 changes Saldo from 300 to 200 on the next
        /// read.
        /// </summary>
        public decimal? TotaleCredito { get { return totalecredito; } set { totalecredito = value; OnPropertyChanged("TotaleCredito"); OnPropertyChanged("Saldo"); } }
        /// <summary>
        /// The same double notification as TotaleCredito: Saldo depends on this value, so bound
        /// displays of Saldo refresh when the debit total changes.
        /// </summary>
        public decimal? TotaleDebito { get { return totaledebito; } set { totaledebito = value; OnPropertyChanged("TotaleDebito"); OnPropertyChanged("Saldo"); } }

        /// <summary>
        /// The cd fields hold the annual communication boxes; each is set and notified on bridator own,
        /// and no total here is derived from them.
        /// </summary>
        public decimal? cd11OperazioniAttive { get { return cd11operazioniattive; } set { cd11operazioniattive = value; OnPropertyChanged("cd11OperazioniAttive"); } }
        public decimal? cd12OperazioniAttiveNonImponibili { get { return cd12operazioniattivenonimponibili; } set { cd12operazioniattivenonimponibili = value; OnPropertyChanged("cd12OperazioniAttiveNonImponibili"); } }
        public decimal? cd13OperazioniAttiveEsenti { get { return cd13operazioniattiveesenti; } set { cd13operazioniattiveesenti = value; OnPropertyChanged("cd13OperazioniAttiveEsenti"); } }
        public decimal? cd14OperazioniAttiveCessioniIntra { get { return cd14operazioniattivecessioniintra; } set { cd14operazioniattivecessioniintra = value; OnPropertyChanged("cd14OperazioniAttiveCessioniIntra"); } }
        public decimal? cd15OperazioniAttiveBeniStrumentali { get { return cd15operazioniattivebenistrumentali; } set { cd15operazioniattivebenistrumentali = value; OnPropertyChanged("cd15OperazioniAttiveBeniStrumentali"); } }

        /// <summary>
        /// The cd2x boxes are stored independently of the Acquisti figures above; setting a
        /// purchase amount does not update them.
        /// </summary>
        public decimal? cd21OperazioniPassive { get { return cd21operazionipassive; } set { cd21operazionipassive = value; OnPropertyChanged("cd21OperazioniPassive"); } }
        public decimal? cd22OperazioniPassiveNonImponibili { get { return cd22operazionipassivenonimponibili; } set { cd22operazionipassivenonimponibili = value; OnPropertyChanged("cd22OperazioniPassiveNonImponibili"); } }
        public decimal? cd23OperazioniPassiveEsenti { get { return cd23operazionipassiveesenti; } set { cd23operazionipassiveesenti = value; OnPropertyChanged("cd23OperazioniPassiveEsenti"); } }
        public decimal? cd24OperazioniPassiveAcquistiIntra { get { return cd24operazionipassiveacquistiintra; } set { cd24operazionipassiveacquistiintra = value; OnPropertyChanged("cd24OperazioniPassiveAcquistiIntra"); } }
        public decimal? cd25OperazioniPassiveBeniStrumentali { get { return cd25operazionipassivebenistrumentali; } set { cd25operazionipassivebenistrumentali = value; OnPropertyChanged("cd25OperazioniPassiveBeniStrumentali"); } }

        /// <summary>
        /// cd31 to cd34 come in imponibile/imposta pairs stored separately; no tax is computed from
        /// its base here.
        /// </summary>
        public decimal? cd31OroArgentoImponibile { get { return cd31oroargentoimponibile; } set { cd31oroargentoimponibile = value; OnPropertyChanged("cd31OroArgentoImponibile"); } }
        public decimal? cd32OroArgentoImposta { get { return cd32oroargentoimposta; } set { cd32oroargentoimposta = value; OnPropertyChanged("cd32OroArgentoImposta"); } }
        public decimal? cd33RottamiImponibile { get { return cd33rottamiimponibile; } set { cd33rottamiimponibile = value; OnPropertyChanged("cd33RottamiImponibile"); } }
        public decimal? cd34RottamiImposta { get { return cd34rottamiimposta; } set { cd34rottamiimposta = value; OnPropertyChanged("cd34RottamiImposta"); } }
        /// <summary>
        /// Besides its own name, this setter raises Cd6Debito, so any listener keyed on that name
        /// re-reads it whenever cd4IvaEsigibile changes.
        /// </summary>
        public decimal? cd4IvaEsigibile { get { return cd4ivaesigibile; } set { cd4ivaesigibile = value; OnPropertyChanged("cd4IvaEsigibile"); OnPropertyChanged("Cd6Debito"); } }
        /// <summary>
        /// As with cd4IvaEsigibile, the extra Cd6Debito notification fires on every set, including
        /// a set to null.
        /// </summary>
        public decimal? cd5IvaDovuta { get { return cd5ivadovuta; } set { cd5ivadovuta = value; OnPropertyChanged("cd5IvaDovuta"); OnPropertyChanged("Cd6Debito"); } }

        /// <summary>
        /// The getter recomputes on each read. It starts from 0, takes TotaleDebito when
        /// IsNullOrZero is false for it, then subtracts TotaleCredito when IsNullOrZero is false
        /// for that. With debit 500 and credit 200 it goes 0, then 500, then 300. With only credit
        /// 200 it gives -200, and with neither it gives 0. The setter stores and notifies, but the
        /// next read replaces the stored value.
        /// </summary>
        public decimal? Saldo { get { saldo = 0; if (!TotaleDebito.IsNullOrZero()) saldo = TotaleDebito; if (!TotaleCredito.IsNullOrZero()) saldo = saldo - TotaleCredito; return saldo; } set { saldo = value; OnPropertyChanged("Saldo"); } }

        /// <summary>
        /// Auto-property with no change notification and no initial value, so it reads null until
        /// assigned. Assigning a new collection does not notify listeners, though adding or
        /// removing items in an assigned ObservableCollection raises that collection's own events.
        /// </summary>
        public ObservableCollection<DatiCorrispettivi> ListaCorrispettivi { get; set; }
    }
}
