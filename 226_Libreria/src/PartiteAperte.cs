/*
 * Keeps open items (partite) of customers and suppliers. Each item has instalments, and each
 * instalment has collection and payment lines. Bindable classes hold this data, and static methods
 * read and write it through LibreriaDBContext with Entity Framework Core. Readers project rows
 * into nested anonymous shapes, copy them into the bindable objects with GestioneDB.CopiaProprieta
 * and hide "N" lines. Each reader then calls CalcoloTotaliScadenze, which fills Srenrilor,
 * DaSaldare and the last operation date. Writers open their own short-lived context per call, copy
 * the object onto an entity, save, and write the generated Id back. CreaPartita ties this
 * together: it splits the net amount into instalments, saves, re-reads, and for an advance books
 * the first instalment as already collected.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Query;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Drawing;
using System.Windows.Controls;
namespace Libreria
{
    /// <summary>
    /// Operazioni su Partite aperte
    /// </summary>
    public static partial class PartiteAperte
    {
        /// <summary>
        /// Classe partita 
        /// </summary>
        public class Partite : ZENRELORModel
        {
            #region Proprietà
            /// <summary>
            /// Every property below follows one pattern: the setter stores the field and calls
            /// OnPropertyChanged with the property's own name. That name is a string literal, so
            /// renaming a property means renaming its literal too, or bound views stop refreshing.
            /// </summary>
            private int id;
            /// <summary>
            /// Id table
            /// </summary>
            public int Id
            {
                get { return id; }
                set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
            }
            private int idaziendaattivita;
            /// <summary>
            /// Id AziendaAttivita
            /// </summary>
            public int IdAziendaAttivita
            {
                get { return idaziendaattivita; }
                set
                {
                    idaziendaattivita = value;
                    OnPropertyChanged("IdAziendaAttivita");
                }
            }
            private int idclifor;
            /// <summary>
            /// Id cliente/fornitore
            /// </summary>
            public int IdClifor
            {
                get { return idclifor; }
                set
                {
                    idclifor = value;
                    OnPropertyChanged("IdClifor");
                }
            }
            private string tipo;
            /// <summary>
            /// C=cliente F=fornitore
            /// </summary>
            [LunghezzaMax(1)]
            public string Tipo
            {
                get { return tipo; }
                set
                {
                    tipo = value;
                    OnPropertyChanged("Tipo");
                }
            }
            private DateTime datadocumento;
            /// <summary>
            /// Data documento
            /// </summary>
            public DateTime DataDocumento
            {
                get { return datadocumento; }
                set
                {
                    datadocumento = value;
                    OnPropertyChanged("DataDocumento");
                }
            }
            private string numerodocumento;
            /// <summary>
            /// Numero documento
            /// </summary>
            [LunghezzaMax(20)]
            public string NumeroDocumento
            {
                get { return numerodocumento; }
                set
                {
                    numerodocumento = value;
                    OnPropertyChanged("NumeroDocumento");
                }
            }
            private string descrizione;
            /// <summary>
            /// Descrizione
            /// </summary>
            [LunghezzaMax(50)]
            public string Descrizione
            {
                get { return descrizione; }
                set
                {
                    descrizione = value;
                    OnPropertyChanged("Descrizione");
                }
            }
            private decimal importo;
            /// <summary>
            /// Importo
            /// </summary>
            [CifreIntere(8)]
            [CifreDecimali(2)]
            public decimal Importo
            {
                get { return importo; }
                set
                {
                    importo = value;
                    OnPropertyChanged("Importo");
                }
            }
            private decimal? scontocassa;
            /// <summary>
            /// Sconto a cassa
            /// </summary>
            [CifreIntere(8)]
            [CifreDecimali(2)]
            public decimal? ScontoCassa
            {
                get { return scontocassa; }
                set
                {
                    scontocassa = value;
                    OnPropertyChanged("ScontoCassa");
                }
            }
            /// <summary>
            /// IdCassa, IdMovimentimagazzino, IdPrimaNota and IdCondominimovimenti link the item to
            /// the record it came from. The second CreaPartita sets only the one matching its
            /// tiporiferimento. GetPartita filters on it and AzzeraPartita sets it back to null.
            /// </summary>
            private Nullable<int> idcassa;
            /// <summary>
            /// Id cassa quando la partita viene trattata in cassa
            /// </summary>
            public Nullable<int> IdCassa
            {
                get { return idcassa; }
                set
                {
                    idcassa = value;
                    OnPropertyChanged("IdCassa");
                }
            }
            private Nullable<int> idmovimentimagazzino;
            /// <summary>
            /// Id movimento magazzino quando la partita è sul magazzino
            /// </summary>
            public Nullable<int> IdMovimentimagazzino
            {
                get { return idmovimentimagazzino; }
                set
                {
                    idmovimentimagazzino = value;
                    OnPropertyChanged("IdMovimentimagazzino");
                }
            }
            private Nullable<int> idprimanota;
            /// <summary>
            /// Id primanota quando la partita è in prima nota
            /// </summary>
            public Nullable<int> IdPrimaNota
            {
                get { return idprimanota; }
                set
                {
                    idprimanota = value;
                    OnPropertyChanged("IdPrimaNota");
                }
            }
            /// <summary>
            /// "AN" also changes CreaPartita's behaviour: the description becomes "Anticipo
            /// Fattura" and the first instalment gets a "D" line for its whole amount.
            /// LeggiAnticipi selects items by this value, and the readers at the end replace a null
            /// value with "CO".
            /// </summary>
            private string tipopagamento;
            /// <summary>
            /// Tipo pagamento, NP=non pagamento AN=pagamento anticipato CO=corrente
            /// </summary>
            [LunghezzaMax(2)]
            public string TipoPagamento
            {
                get { return tipopagamento; }
                set
                {
                    tipopagamento = value;
                    OnPropertyChanged("TipoPagamento");
                }
            }
            private DateTime? datadecorrenzascadenze;
            /// <summary>
            /// Data decorrenza scadenze
            /// </summary>
            public DateTime? DataDecorrenzaScadenze
            {
                get { return datadecorrenzascadenze; }
                set
                {
                    datadecorrenzascadenze = value;
                    OnPropertyChanged("DataDecorrenzaScadenze");
                }
            }
            private Nullable<int> idcondominimovimenti;
            /// <summary>
            /// Id condominimovimenti quando la partita è su condominimovimenti
            /// </summary>
            public Nullable<int> IdCondominimovimenti
            {
                get { return idcondominimovimenti; }
                set
                {
                    idcondominimovimenti = value;
                    OnPropertyChanged("IdCondominimovimenti");
                }
            }
            private ObservableCollection<Partitescadenze> listascadenze;
            /// <summary>
            /// Lista scadenze
            /// </summary>
            public ObservableCollection<Partitescadenze> ListaScadenze
            {
                get { return listascadenze; }
                set
                {
                    listascadenze = value;
                    OnPropertyChanged("ListaScadenze");
                    // Srenrilor is notified as well because it is summed from this list. The
                    // notification does not recompute it; only CalcoloTotaliScadenze sets a new
                    // value.
                    OnPropertyChanged("Srenrilor");
                }
            }
            private decimal nettopagare;
            /// <summary>
            /// Netto pagare
            /// </summary>
            public decimal NettoPagare // calcolata
            {
                // Computed on every read, so a value written through the setter is replaced the
                // next time the property is read. ScontoCassa is taken off Importo through
                // FunzioniNumeriche.SottraiValore, and .Value unwraps its nullable result.
                // CreaPartita uses this figure, not Importo, as the amount split into instalments.
                get
                {
                    nettopagare = Importo;
                    nettopagare = FunzioniNumeriche.SottraiValore(nettopagare, ScontoCassa).Value;
                    return nettopagare;
                }
                set
                {
                    nettopagare = value;
                    OnPropertyChanged("NettoPagare");
                }
            }
            /// <summary>
            /// Set by CalcoloTotaliScadenze as the sum of the instalments' Srenrilor, leaving out
            /// instalments whose swInsoluta is true. The period overload of LeggiSaldoPartite sums
            /// the lines directly instead. The setter also notifies both colour properties because
            /// their test depends on this value.
            /// </summary>
            private decimal srenrilor;
            /// <summary>
            /// Srenrilor
            /// </summary>
            public decimal Srenrilor
            {
                get { return srenrilor; }
                set
                {
                    srenrilor = value;
                    OnPropertyChanged("Srenrilor");
                    OnPropertyChanged("ColoreCostoFore");
                    OnPropertyChanged("ColoreCostoBack");
                }
            }
            /// <summary>
            /// For a full item from CalcoloTotaliScadenze, this is the sum of Importo minus
            /// Srenrilor over the instalments that are not insolute. LeggiSaldoPartite sets it
            /// instead to the item's Importo minus Srenrilor.
            /// </summary>
            private decimal dasaldare;
            /// <summary>
            /// Da saldare
            /// </summary>
            public decimal DaSaldare
            {
                get { return dasaldare; }
                set
                {
                    dasaldare = value;
                    OnPropertyChanged("DaSaldare");
                    OnPropertyChanged("ColoreCostoFore");
                    OnPropertyChanged("ColoreCostoBack");
                }
            }
            private Brush colorecostofore;
            /// <summary>
            /// Colore costo fore
            /// </summary>
            public Brush ColoreCostoFore // calcolata
            {
                get
                {
                    // The colours flag an item whose instalments don't add up to the net amount.
                    // Srenrilor + DaSaldare comes down to the sum of the counted instalments'
                    // Importo. Example: NettoPagare 1000 with instalments of 600 and 400 gives
                    // 1000, so black text. If the instalments were 600 and 300 it would give 900,
                    // so white text.
                    if (Srenrilor + DaSaldare != NettoPagare)
                        return Brushes.White;
                    else
                        return Brushes.Black;
                }
                // The getter never reads the stored field; the brush always comes from the
                // comparison above. The same applies to ColoreCostoBack.
                set
                {
                    colorecostofore = value;
                    OnPropertyChanged("ColoreCostoFore");
                }
            }
            private Brush colorecostoback;
            /// <summary>
            /// Colore costo back
            /// </summary>
            public Brush ColoreCostoBack // calcolata
            {
                get
                {
                    // Same test as ColoreCostoFore: the background is red when the sums differ and
                    // white when they match. The two colours together give white on red for a
                    // mismatch and black on white otherwise.
                    if (Srenrilor + DaSaldare != NettoPagare)
                        return Brushes.Red;
                    else
                        return Brushes.White;
                }
                set
                {
                    colorecostoback = value;
                    OnPropertyChanged("ColoreCostoBack");
                }
            }
            /// <summary>
            /// Condizione di pagamento
            /// </summary>
            public string CondizionePagamento
            {
                // A plain auto-property that raises no change notification, unlike the rest of the
                // class. Nothing in these methods fills it; CreaPartita passes its
                // condizionepagamento straight to Varie.CalcoloScadenze.
                get; set;
            }
            private Visibility swvisibile;
            /// <summary>
            /// Visibilità
            /// </summary>
            public Visibility swVisibile
            {
                get { return swvisibile; }
                set
                {
                    swvisibile = value;
                    OnPropertyChanged("swVisibile");
                }
            }
            private Visibility swvisibilexml;
            /// <summary>
            /// Visibilità xml
            /// </summary>
            public Visibility swVisibileXml
            {
                get { return swvisibilexml; }
                set
                {
                    swvisibilexml = value;
                    OnPropertyChanged("swVisibileXml");
                }
            }
            private Visibility swvisibiledoc;
            /// <summary>
            /// Visibilità documento
            /// </summary>
            public Visibility swVisibileDoc
            {
                get { return swvisibiledoc; }
                set
                {
                    swvisibiledoc = value;
                    OnPropertyChanged("swVisibileDoc");
                }
            }
            private int esercizio;
            /// <summary>
            /// Esercizio
            /// </summary>
            public int Esercizio
            {
                get { return esercizio; }
                set
                {
                    esercizio = value;
                    OnPropertyChanged("Esercizio");
                }
            }
            private DateTime dataregistrazione;
            /// <summary>
            /// Data registrazione
            /// </summary>
            public DateTime DataRegistrazione
            {
                get { return dataregistrazione; }
                set
                {
                    dataregistrazione = value;
                    OnPropertyChanged("DataRegistrazione");
                }
            }
            private int numeroregistrazione;
            /// <summary>
            /// Numero registrazione
            /// </summary>
            public int NumeroRegistrazione
            {
                get { return numeroregistrazione; }
                set
                {
                    numeroregistrazione = value;
                    OnPropertyChanged("NumeroRegistrazione");
                }
            }
            private string tooltippn;
            /// <summary>
            /// ToolTip PN
            /// </summary>
            public string ToolTipPN
            {
                get { return tooltippn; }
                set
                {
                    tooltippn = value;
                    OnPropertyChanged("ToolTipPN");
                }
            }
            private Nullable<int> idfe;
            /// <summary>
            /// Id Fatturato Elettronico
            /// </summary>
            public Nullable<int> IdFe
            {
                get { return idfe; }
                set
                {
                    idfe = value;
                    OnPropertyChanged("IdFe");
                }
            }
            #endregion
        }

        /// <summary>
        /// Classe scadenze di una partita
        /// </summary>
        public class Partitescadenze : ZENRELORModel
        {
            #region Proprietà
            private int id;
            /// <summary>
            /// Id table
            /// </summary>
            public int Id
            {
                get { return id; }
                set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
            }
            /// <summary>
            /// AggiornaPartita overwrites this with the saved item's Id after copying, so a value
            /// set by the caller is not kept on save.
            /// </summary>
            private int idpartite;
            /// <summary>
            /// Id partita
            /// </summary>
            public int IdPartite
            {
                get { return idpartite; }
                set
                {
                    idpartite = value;
                    OnPropertyChanged("IdPartite");
                }
            }
            private DateTime data;
            /// <summary>
            /// Data scadenza
            /// </summary>
            public DateTime Data
            {
                get { return data; }
                set
                {
                    data = value;
                    OnPropertyChanged("Data");
                }
            }
            private string descrizione;
            /// <summary>
            /// Descrizione
            /// </summary>
            [LunghezzaMax(50)]
            public string Descrizione
            {
                get { return descrizione; }
                set
                {
                    descrizione = value;
                    OnPropertyChanged("Descrizione");
                }
            }
            private decimal importo;
            /// <summary>
            /// Importo
            /// </summary>
            [CifreIntere(8)]
            [CifreDecimali(2)]
            public decimal Importo
            {
                get { return importo; }
                set
                {
                    importo = value;
                    OnPropertyChanged("Importo");
                }
            }
            private Nullable<int> ideffetto;
            /// <summary>
            /// Id effetto
            /// </summary>
            public Nullable<int> IdEffetto
            {
                get { return ideffetto; }
                set
                {
                    ideffetto = value;
                    OnPropertyChanged("IdEffetto");
                }
            }
            /// <summary>
            /// When true, CalcoloTotaliScadenze leaves the instalment out of the item totals, and
            /// the period LeggiSaldoPartite skips its lines. Null and false are both counted.
            /// </summary>
            private Nullable<bool> swinsoluta;
            /// <summary>
            /// Scadenza insoluta
            /// </summary>
            public Nullable<bool> swInsoluta
            {
                get { return swinsoluta; }
                set
                {
                    swinsoluta = value;
                    OnPropertyChanged("swInsoluta");
                }
            }
            private Nullable<int> idnuovascadenzainsoluto;
            /// <summary>
            /// Id nuova scadenza x impostazioni insoluto
            /// </summary>
            public Nullable<int> IdNuovaScadenzaInsoluto
            {
                get { return idnuovascadenzainsoluto; }
                set
                {
                    idnuovascadenzainsoluto = value;
                    OnPropertyChanged("IdNuovaScadenzaInsoluto");
                }
            }
            private Nullable<int> idprimanotainsoluto;
            /// <summary>
            /// Id primanota x insoluto
            /// </summary>
            public Nullable<int> IdPrimaNotaInsoluto
            {
                get { return idprimanotainsoluto; }
                set
                {
                    idprimanotainsoluto = value;
                    OnPropertyChanged("IdPrimaNotaInsoluto");
                }
            }
            private Nullable<int> idaltrodb;
            /// <summary>
            /// Flag per ref su altri db
            /// </summary>
            public Nullable<int> IdAltroDB
            {
                get { return idaltrodb; }
                set
                {
                    idaltrodb = value;
                    OnPropertyChanged("IdAltroDB");
                }
            }
            /// <summary>
            /// Readers fill this with the instalment's lines and leave out type "N" ones, except at
            /// visibility level 9 in some of them. CalcoloTotaliScadenze reads it to get Srenrilor
            /// and DataUltimaOperazione.
            /// </summary>
            private ObservableCollection<Partiteincassi> listaincassi;
            /// <summary>
            /// Lista incassi pagamenti di una scadenza
            /// </summary>
            public ObservableCollection<Partiteincassi> ListaIncassi
            {
                get { return listaincassi; }
                set
                {
                    listaincassi = value;
                    OnPropertyChanged("ListaIncassi");
                }
            }
            private decimal srenrilor;
            /// <summary>
            /// Srenrilor
            /// </summary>
            public decimal Srenrilor
            {
                get { return srenrilor; }
                set
                {
                    srenrilor = value;
                    OnPropertyChanged("Srenrilor");
                }
            }
            /// <summary>
            /// Importo minus Srenrilor, set by CalcoloTotaliScadenze. Example: instalment 300 with
            /// one "D" line of 120 and no abbuono gives 180. LeggiScadenze uses a non-zero value to
            /// decide that an instalment is still open.
            /// </summary>
            private decimal dasaldare;
            /// <summary>
            /// Da saldare
            /// </summary>
            public decimal DaSaldare
            {
                get { return dasaldare; }
                set
                {
                    dasaldare = value;
                    OnPropertyChanged("DaSaldare");
                }
            }
            private string messaggioerrore;
            /// <summary>
            /// Messaggio di errore
            /// </summary>
            public string MessaggioErrore
            {
                get { return messaggioerrore; }
                set
                {
                    messaggioerrore = value;
                    OnPropertyChanged("MessaggioErrore");
                }
            }
            /// <summary>
            /// The date of the latest line in ListaIncassi, or null when the instalment has no
            /// lines. CalcoloTotaliScadenze resets it before recomputing.
            /// </summary>
            private Nullable<DateTime> dataultimaoperazione;
            /// <summary>
            /// Data ultima operazione
            /// </summary>
            public Nullable<DateTime> DataUltimaOperazione
            {
                get { return dataultimaoperazione; }
                set
                {
                    dataultimaoperazione = value;
                    OnPropertyChanged("DataUltimaOperazione");
                }
            }
            private string codiceiva;
            /// <summary>
            /// Codice IVA
            /// </summary>
            public string CodiceIVA
            {
                get { return codiceiva; }
                set
                {
                    codiceiva = value;
                    OnPropertyChanged("CodiceIVA");
                }
            }
            private Nullable<decimal> imponibile;
            /// <summary>
            /// Imponibile
            /// </summary>
            public Nullable<decimal> Imponibile
            {
                get { return imponibile; }
                set
                {
                    imponibile = value;
                    OnPropertyChanged("Imponibile");
                }
            }
            private Nullable<decimal> imposta;
            /// <summary>
            /// Imposta
            /// </summary>
            public Nullable<decimal> Imposta
            {
                get { return imposta; }
                set
                {
                    imposta = value;
                    OnPropertyChanged("Imposta");
                }
            }
            #endregion
        }

        /// <summary>
        /// Classe incassi e pagamenti della scadenza
        /// </summary>
        public class Partiteincassi : ZENRELORModel
        {
            #region Proprietà
            private int id;
            /// <summary>
            /// Id table
            /// </summary>
            public int Id
            {
                get { return id; }
                set
                {
                    id = value;
                    OnPropertyChanged("Id");
                }
            }
            private int idscadenza;
            /// <summary>
            /// Id scadenza riferimento della partita
            /// </summary>
            public int IdScadenza
            {
                get { return idscadenza; }
                set
                {
                    idscadenza = value;
                    OnPropertyChanged("IdScadenza");
                }
            }
            private DateTime data;
            /// <summary>
            /// Data incasso / pagamento
            /// </summary>
            public DateTime Data
            {
                get { return data; }
                set
                {
                    data = value;
                    OnPropertyChanged("Data");
                }
            }
            private string descrizione;
            /// <summary>
            /// Descrizione
            /// </summary>
            [LunghezzaMax(50)]
            public string Descrizione
            {
                get { return descrizione; }
                set
                {
                    descrizione = value;
                    OnPropertyChanged("Descrizione");
                }
            }
            /// <summary>
            /// The type sets the sign of the line in every total. CalcoloTotaliScadenze and the
            /// period LeggiSaldoPartite add D and N and subtract I. LeggiSaldoPartite for a stock
            /// movement uses the opposite signs because it counts down from the amount.
            /// </summary>
            private string tipo;
            /// <summary>
            /// D=dare N=nota accredito I=pagamento
            /// </summary>
            [LunghezzaMax(1)]
            public string Tipo
            {
                get { return tipo; }
                set
                {
                    tipo = value;
                    OnPropertyChanged("Tipo");
                }
            }
            private decimal importo;
            /// <summary>
            /// Importo
            /// </summary>
            [CifreIntere(8)]
            [CifreDecimali(2)]
            public decimal Importo
            {
                get { return importo; }
                set
                {
                    importo = value;
                    OnPropertyChanged("Importo");
                }
            }
            /// <summary>
            /// Nullable here but non-nullable in Scadenze. It always takes the same sign as Importo
            /// in the totals.
            /// </summary>
            private decimal? abbuono;
            /// <summary>
            /// Abbuono
            /// </summary>
            [CifreIntere(6)]
            [CifreDecimali(2)]
            public decimal? Abbuono
            {
                get { return abbuono; }
                set
                {
                    abbuono = value;
                    OnPropertyChanged("Abbuono");
                }
            }
            /// <summary>
            /// This link, with IdCassa and IdCondominimovimenti below, is what LeggiScadenze
            /// matches for tipoid "C", "H" and "A". CancellaIncassi and LeggiPartite(int) use the
            /// same link.
            /// </summary>
            private Nullable<int> idprimanotaconti;
            /// <summary>
            /// Id primanotaconti se il pagamento avviene in prima nota
            /// </summary>
            public Nullable<int> IdPrimaNotaConti
            {
                get { return idprimanotaconti; }
                set
                {
                    idprimanotaconti = value;
                    OnPropertyChanged("IdPrimaNotaConti");
                }
            }
            private Nullable<int> idcassa;
            /// <summary>
            /// Id cassa
            /// </summary>
            public Nullable<int> IdCassa
            {
                get { return idcassa; }
                set
                {
                    idcassa = value;
                    OnPropertyChanged("IdCassa");
                }
            }
            private Nullable<int> protocolloivaivapercassa;
            /// <summary>
            /// Protocollo iva iva per cassa
            /// </summary>
            [CifreIntere(6)]
            public Nullable<int> ProtocolloIvaIvaperCassa
            {
                get { return protocolloivaivapercassa; }
                set
                {
                    protocolloivaivapercassa = value;
                    OnPropertyChanged("ProtocolloIvaIvaperCassa");
                }
            }
            private Nullable<int> idcondominimovimenti;
            /// <summary>
            /// Id condominimovimenti se il pagamento avviene integrato su movimenti validati
            /// </summary>
            public Nullable<int> IdCondominimovimenti
            {
                get { return idcondominimovimenti; }
                set
                {
                    idcondominimovimenti = value;
                    OnPropertyChanged("IdCondominimovimenti");
                }
            }
            private Visibility swvisibile;
            /// <summary>
            /// Visibilità 
            /// </summary>
            public Visibility swVisibile
            {
                get { return swvisibile; }
                set
                {
                    swvisibile = value;
                    OnPropertyChanged("swVisibile");
                }
            }
            private int esercizio;
            /// <summary>
            /// Esercizio
            /// </summary>
            public int Esercizio
            {
                get { return esercizio; }
                set
                {
                    esercizio = value;
                    OnPropertyChanged("Esercizio");
                }
            }
            private DateTime dataregistrazione;
            /// <summary>
            /// Data registrazione
            /// </summary>
            public DateTime DataRegistrazione
            {
                get { return dataregistrazione; }
                set
                {
                    dataregistrazione = value;
                    OnPropertyChanged("DataRegistrazione");
                }
            }
            private int numeroregistrazione;
            /// <summary>
            /// Numero registrazione
            /// </summary>
            public int NumeroRegistrazione
            {
                get { return numeroregistrazione; }
                set
                {
                    numeroregistrazione = value;
                    OnPropertyChanged("NumeroRegistrazione");
                }
            }
            private string tooltippn;
            /// <summary>
            /// ToolTip PN
            /// </summary>
            public string ToolTipPN
            {
                get { return tooltippn; }
                set
                {
                    tooltippn = value;
                    OnPropertyChanged("ToolTipPN");
                }
            }
            #endregion
        }

          /// <summary>
        /// Classe per settaggi scadenze di saldo
        /// </summary>
        public class Scadenze : ZENRELORModel
        {
            #region Proprietà
            /// <summary>
            /// A flat row for a picker, built by LeggiScadenze. It joins the item's document data,
            /// one instalment and at most one line tied to the current operation.
            /// AggiornaIncassoPagamento(Scadenze, ...) writes it back as that line.
            /// </summary>
            private int idscadenza;
            /// <summary>
            /// Id scadenza scadenza
            /// </summary>
            public int IdScadenza
            {
                get { return idscadenza; }
                set
                {
                    idscadenza = value;
                    OnPropertyChanged("IdScadenza");
                }
            }
            /// <summary>
            /// Id of the line already tied to the current operation. When null or zero,
            /// AggiornaIncassoPagamento creates a new line and stores its Id here.
            /// </summary>
            private Nullable<int> idincpag;
            /// <summary>
            /// Id incpag scadenza
            /// </summary>
            public Nullable<int> IdIncpag
            {
                get { return idincpag; }
                set
                {
                    idincpag = value;
                    OnPropertyChanged("IdIncpag");
                }
            }
            /// <summary>
            /// Copied by LeggiScadenze from the item's IdPrimaNota, not from the instalment or the
            /// line.
            /// </summary>
            private Nullable<int> idpriman;
            /// <summary>
            /// Id PN scadenza
            /// </summary>
            public Nullable<int> IdPriman
            {
                get { return idpriman; }
                set
                {
                    idpriman = value;
                    OnPropertyChanged("IdPriman");
                }
            }
            private Nullable<int> ideffetto;
            /// <summary>
            /// Id ideffetto scadenza
            /// </summary>
            public Nullable<int> IdEffetto
            {
                get { return ideffetto; }
                set
                {
                    ideffetto = value;
                    OnPropertyChanged("IdEffetto");
                }
            }
            private int idclifor;
            /// <summary>
            /// Id cliente / fornitore
            /// </summary>
            public int IdClifor
            {
                get { return idclifor; }
                set
                {
                    idclifor = value;
                    OnPropertyChanged("IdClifor");
                }
            }
            private string tipoclifor;
            /// <summary>
            /// C=cliente F=fornitore
            /// </summary>
            public string TipoClifor
            {
                get { return tipoclifor; }
                set
                {
                    tipoclifor = value;
                    OnPropertyChanged("TipoClifor");
                }
            }
            private DateTime datascadenza;
            /// <summary>
            /// Data validità scadenza scadenza
            /// </summary>
            public DateTime DataScadenza
            {
                get { return datascadenza; }
                set
                {
                    datascadenza = value;
                    OnPropertyChanged("DataScadenza");
                }
            }
            private DateTime datadocumento;
            /// <summary>
            /// Data documento
            /// </summary>
            public DateTime DataDocumento
            {
                get { return datadocumento; }
                set
                {
                    datadocumento = value;
                    OnPropertyChanged("DataDocumento");
                }
            }
            private string numerodocumento;
            /// <summary>
            /// Numero documento
            /// </summary>
            public string NumeroDocumento
            {
                get { return numerodocumento; }
                set
                {
                    numerodocumento = value;
                    OnPropertyChanged("NumeroDocumento");
                }
            }
            private string descrizione;
            /// <summary>
            /// Descrizione scadenza
            /// </summary>
            public string Descrizione
            {
                get { return descrizione; }
                set
                {
                    descrizione = value;
                    OnPropertyChanged("Descrizione");
                }
            }
            /// <summary>
            /// The instalment's full amount. Importo below holds only the amount of the current
            /// operation's line.
            /// </summary>
            private decimal importoscadenza;
            /// <summary>
            /// Importo scadenza
            /// </summary>
            public decimal ImportoScadenza
            {
                get { return importoscadenza; }
                set
                {
                    importoscadenza = value;
                    OnPropertyChanged("ImportoScadenza");
                }
            }
            /// <summary>
            /// The instalment's DaSaldare at read time. When LeggiScadenze finds a line for the
            /// current operation, it adds that line's Importo back, so the row shows the balance
            /// before the operation.
            /// </summary>
            private decimal residuo;
            /// <summary>
            /// Residuo scadenza scadenza
            /// </summary>
            public decimal Residuo
            {
                get { return residuo; }
                set
                {
                    residuo = value;
                    OnPropertyChanged("Residuo");
                }
            }
            /// <summary>
            /// Amount of the current operation's line; zero when there is none.
            /// AggiornaIncassoPagamento writes a line only when this or Abbuono is non-zero.
            /// </summary>
            private decimal importo;
            /// <summary>
            /// Importo scadenza
            /// </summary>
            public decimal Importo
            {
                get { return importo; }
                set
                {
                    importo = value;
                    OnPropertyChanged("Importo");
                }
            }
            /// <summary>
            /// Non-nullable here. LeggiScadenze fills it with ToDecimal from the line's nullable
            /// Abbuono.
            /// </summary>
            private decimal abbuono;
            /// <summary>
            /// Abbuono
            /// </summary>
            public decimal Abbuono
            {
                get { return abbuono; }
                set
                {
                    abbuono = value;
                    OnPropertyChanged("Abbuono");
                }
            }
            private Nullable<bool> swinsoluta;
            /// <summary>
            /// Scadenza insoluta
            /// </summary>
            public Nullable<bool> swInsoluta
            {
                get { return swinsoluta; }
                set
                {
                    swinsoluta = value;
                    OnPropertyChanged("swInsoluta");
                }
            }
            private Nullable<int> idnuovascadenzainsoluto;
            /// <summary>
            /// Id nuova scadenza x impostazioni insoluto
            /// </summary>
            public Nullable<int> IdNuovaScadenzaInsoluto
            {
                get { return idnuovascadenzainsoluto; }
                set
                {
                    idnuovascadenzainsoluto = value;
                    OnPropertyChanged("IdNuovaScadenzaInsoluto");
                }
            }
            private string descrizionedocumento;
            /// <summary>
            /// Descrizione documento
            /// </summary>
            public string DescrizioneDocumento
            {
                get { return descrizionedocumento; }
                set
                {
                    descrizionedocumento = value;
                    OnPropertyChanged("DescrizioneDocumento");
                }
            }
            /// <summary>
            /// Hashcode
            /// </summary>
            public int HashCode
            {
                // Delegates to GetHashCode, which is the reference identity unless ZENRELORModel
                // overrides it, so rows built with the same values still give different codes.
                get { return GetHashCode(); }
            }
            #endregion
        }

        /// <summary>
        /// Classe per stampa elenco incassi
        /// </summary>
        public class StampaElencoIncassi
        {
            /// <summary>
            /// Plain auto-properties with no change notification, unlike the other classes here.
            /// </summary>
            public int IdIncasso { get; set; }
            public int IdClifor { get; set; }
            public DateTime DataDocumento { get; set; }
            public string NumeroDocumento { get; set; }
            public DateTime DataScadenza { get; set; }
            public DateTime DataOperazione { get; set; }
            public string Descrizione { get; set; }
            public decimal Importo { get; set; }
        }

        /// <summary>
        /// Classe che restituisce un partita
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static Partite GetPartita(int id, string tipo)
        {
            // Returns an empty Partite with ListaScadenze left null when no row matches.
            // CalcoloTotaliScadenze then leaves it unchanged.
            Partite Partita = new Partite();
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // The projection follows the navigation properties from item to instalments to
                // lines. AsNoTracking returns entities that the context does not watch, which is
                // enough because they are only copied.
                var grouped =
             DNROC.partite
            .Select(Tpa => new { pa = Tpa, scadenze = Tpa.partitescadenze.Select(Tscadenze => new { scadenza = Tscadenze, incpag = Tscadenze.partiteincassi.Select(Tincpag => Tincpag) }) }).AsNoTracking();
                // tipo picks the column that id is matched against. For a value not listed here no
                // filter is added to the query.
                switch (tipo)
                {
                    case "C":
                        grouped = grouped.Where(x => x.pa.IdPrimaNota == id); break;
                    case "M":
                        grouped = grouped.Where(x => x.pa.IdMovimentimagazzino == id); break;
                    case "H":
                        grouped = grouped.Where(x => x.pa.IdCassa == id); break;
                    case "P":
                        // IdParcella exists on the entity but not on Partite, so an item found
                        // this way carries no such link after copying.
                        grouped = grouped.Where(x => x.pa.IdParcella == id); break;
                    case "A":
                        grouped = grouped.Where(x => x.pa.IdCondominimovimenti == id); break;
                    // A null tipo matches the item's own Id. CreaPartita uses this to re-read the
                    // item it has just saved.
                    case null:
                        grouped = grouped.Where(x => x.pa.Id == id); break;
                }
                foreach (var items in grouped)
                {
                    GestioneDB.CopiaProprieta(items.pa, Partita);
                    // The list is rebuilt for each item row, so instalments from an earlier row in
                    // the loop are not carried over.
                    Partita.ListaScadenze = new ObservableCollection<Partitescadenze>();
                    var b = items.scadenze;
                    foreach (var items1 in b)
                    {
                        Partitescadenze NewEle = new Partitescadenze();
                        GestioneDB.CopiaProprieta(items1.scadenza, NewEle);
                        NewEle.ListaIncassi = new ObservableCollection<Partiteincassi>();
                        foreach (var itemsn in items1.incpag)
                        {
                            // The test keeps every line that is not type "N" and keeps "N" lines
                            // only when InfoGlobali.LivelloVisibilita is 9.
                            if (itemsn.Tipo != "N" || InfoGlobali.LivelloVisibilita == 9 || itemsn.Tipo != "N")
                            {
                                Partiteincassi NewElen = new Partiteincassi();
                                GestioneDB.CopiaProprieta(itemsn, NewElen);
                                NewEle.ListaIncassi.Add(NewElen);
                            }
                        }
                        Partita.ListaScadenze.Add(NewEle);
                    }
                }
            }
            // The totals are recomputed only after all lines are loaded, because Srenrilor and
            // DaSaldare depend on the full lists.
            Partita = CalcoloTotaliScadenze(Partita);
            return Partita;
        }

        /// <summary>
        /// Restituisce la scadenza partendo dalla scadenza, piuttosto di riprocessare la partita o la scadenza
        /// </summary>
        /// <param name="id"></param>
        /// <returns></returns>
        public static Partitescadenze GetScadenza(int id)
        {
            // Loads a single instalment without its item and without calling
            // CalcoloTotaliScadenze, so Srenrilor, DaSaldare and DataUltimaOperazione stay at
            // their defaults. An unknown id returns an empty instalment with ListaIncassi null.
            Partitescadenze ScadenzaPartita = new Partitescadenze();
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                IQueryable<Model.partitescadenze> grouped =  DNROC.partitescadenze.Where(Tscadenze => Tscadenze.Id == id);
                // Each instalment's lines are fetched with a correlated subquery on IdScadenza.
                // The outer ToList runs the query while the context is still open.
                var joined = grouped.Select(Tscadenze => new { scadenza = Tscadenze, incpag = DNROC.partiteincassi.Where(Tincpag => Tincpag.IdScadenza == Tscadenze.Id).ToList() }).ToList();
                foreach (var items1 in joined)
                {
                    GestioneDB.CopiaProprieta(items1.scadenza, ScadenzaPartita);
                    ScadenzaPartita.ListaIncassi = new ObservableCollection<Partiteincassi>();
                    foreach (var itemsn in items1.incpag)
                    {
                        // Same visibility rule as GetPartita: "N" lines are kept only at level 9.
                        if (itemsn.Tipo != "N" || InfoGlobali.LivelloVisibilita == 9 || itemsn.Tipo != "N")
                        {
                            Partiteincassi NewElen = new Partiteincassi();
                            GestioneDB.CopiaProprieta(itemsn, NewElen);
                            ScadenzaPartita.ListaIncassi.Add(NewElen);
                        }
                    }
                }
            }
            return ScadenzaPartita;
        }

        /// <summary>
        /// Calcola i totali x ogni scadenza
        /// </summary>
        /// <param name="partita"></param>
        /// <returns></returns>
        public static Partite CalcoloTotaliScadenze(Partite partita)
        {
            // An item whose ListaScadenze is null comes back unchanged, with its totals as they
            // were.
            if (partita.ListaScadenze != null)
            {
                foreach (var items in partita.ListaScadenze)
                {
                    // DataUltimaOperazione and Srenrilor are reset first, so an instalment without
                    // a line list ends up with Srenrilor 0 and DaSaldare equal to its Importo.
                    items.DataUltimaOperazione = null;
                    items.Srenrilor = decimal.Zero;
                    if (items.ListaIncassi != null)
                    {
                        // Srenrilor per instalment is D + N − I, with the Abbuono of each type
                        // following the same sign. For example D 100 with abbuono 2, N 10 and I 5
                        // give 100 + 10 − 5 + 2 = 107.
                        items.Srenrilor = items.ListaIncassi.Where(x => x.Tipo == "D").Select(s => s.Importo).Sum();
                        items.Srenrilor += items.ListaIncassi.Where(x => x.Tipo == "N").Select(s => s.Importo).Sum();
                        items.Srenrilor -= items.ListaIncassi.Where(x => x.Tipo == "I").Select(s => s.Importo).Sum();
                        // Sum over decimal? skips nulls and gives 0 for an empty or all-null list,
                        // so .Value does not fail when every Abbuono is null.
                        items.Srenrilor += items.ListaIncassi.Where(x => x.Tipo == "D").Select(s => s.Abbuono).Sum().Value;
                        items.Srenrilor += items.ListaIncassi.Where(x => x.Tipo == "N").Select(s => s.Abbuono).Sum().Value;
                        items.Srenrilor -= items.ListaIncassi.Where(x => x.Tipo == "I").Select(s => s.Abbuono).Sum().Value;
                    }
                    // Example: Importo 500, one "D" line of 200 with abbuono 5, and one "I" line
                    // of 20. Srenrilor is 185 and DaSaldare is 315.
                    items.DaSaldare = items.Importo - items.Srenrilor;
                    // Lines are ordered by Data descending and the first is taken, so the latest
                    // date wins whatever order the lines are stored in.
                    if (items.ListaIncassi.Count() != 0)
                        items.DataUltimaOperazione = items.ListaIncassi.OrderByDescending(x => x.Data).First().Data;
                }
                // An instalment is left out only when swInsoluta is true. Example: instalments of
                // 100 and 50, with the 50 one insoluta, give item totals from the 100 one alone.
                partita.Srenrilor = partita.ListaScadenze.Where(x => x.swInsoluta != true | x.swInsoluta == null).Select(s => s.Srenrilor).Sum();
                partita.DaSaldare = partita.ListaScadenze.Where(x => x.swInsoluta != true | x.swInsoluta == null).Select(s => s.DaSaldare).Sum();
            }
            return partita;
        }

        /// <summary>
        /// Crea la partita da id primanota codice sorgente id codice mastro tipo C
        /// </summary>
        /// <param name="idaziendaattivita">Id Azienda Attività</param>
        /// <param name="idclifor">Id cliente fornitore</param>
        /// <param name="tipo">Tipo partita C=cliente F=fornitore</param>
        /// <param name="datadocumento">Data documento</param>
        /// <param name="numerodocumento">Numero documento</param>
        /// <param name="datadecorrenzascadenza">Data decorrenza della scadenza</param>
        /// <param name="descrizione">Descrizione scadenza</param>
        /// <param name="importo">Importo lordo scadenza</param>
        /// <param name="idcassa">Id cassa</param>
        /// <param name="idmagazzino">Id magazzino</param>
        /// <param name="idprimanota">Id primanota</param>
        /// <param name="condizionepagamento">Condizione di pagamento N g x s</param>
        /// <param name="tipopagamento">Tipo pagamento AN = anticipo CO = corrente NP = non pagamento</param>
        /// <param name="imposta">Imposta documento</param>
        /// <param name="scontocassa">Sconto cassa</param>
        /// <param name="swaggiorna">TRUE Aggiorna DB FALSE No Aggitorno DB</param>
        /// <returns></returns>
        public static Partite CreaPartita(
       int idaziendaattivita,
       int idclifor,
       string tipo,
       DateTime datadocumento,
       string numerodocumento,
       DateTime datadecorrenzascadenza,
       string descrizione,
       decimal importo,
       int idcassa,
       int idmagazzino,
       int idprimanota,
       string condizionepagamento,
       string tipopagamento,
       decimal imposta,
       decimal? scontocassa,
       bool swaggiorna)
        {
            // Only the first non-zero id is used, in the order cassa, magazzino, prima nota.
            // Example: idcassa 0, idmagazzino 7, idprimanota 3 gives id 7 with type "M". If all
            // three are zero, id is 0 and the type is empty, so no link is set on the item.
            int id = 0;
            string tiporiferimento = string.Empty;
            if (idcassa != 0)
            {
                id = idcassa;
                tiporiferimento = "H";
            }
            else if (idmagazzino != 0)
            {
                id = idmagazzino;
                tiporiferimento = "M";
            }
            else if (idprimanota != 0)
            {
                id = idprimanota;
                tiporiferimento = "C";
            }
            // Hands off to the overload with a single reference and its type letter; this overload
            // has no condominio case.
            return CreaPartita(idaziendaattivita,
            idclifor,
            tipo,
            datadocumento,
            numerodocumento,
            datadecorrenzascadenza,
            descrizione,
            importo,
            id,
            tiporiferimento,
            condizionepagamento,
            tipopagamento,
            imposta,
            scontocassa,
            swaggiorna);
        }

        /// <summary>
        /// Crea la partita da id primanota codice sorgente id codice mastro tipo C
        /// </summary>
        /// <param name="idaziendaattivita">Id Azienda Attività</param>
        /// <param name="idclifor">Id cliente fornitore</param>
        /// <param name="tipo">Tipo partita C=cliente F=fornitore</param>
        /// <param name="datadocumento">Data documento</param>
        /// <param name="numerodocumento">Numero documento</param>
        /// <param name="datadecorrenzascadenza">Data decorrenza delle scadenze</param>
        /// <param name="descrizione">Descrizione scadenza</param>
        /// <param name="importo">Importo lordo scadenza</param>
        /// <param name="idriferimento">Id riferimento</param>
        /// <param name="tiporiferimento">Tipo riferimento H = cassa M = movimento magazzino C = prima nota A = movimenti condominio</param>
        /// <param name="condizionepagamento">Condizione di pagamento N g x s</param>
        /// <param name="tipopagamento">Tipo pagamento AN = anticipo CO = corrente NP = non pagamento</param>
        /// <param name="imposta">Imposta documento</param>
        /// <param name="scontocassa">Sconto cassa</param>
        /// <param name="swaggiorna">TRUE Aggiorna DB FALSE No Aggitorno DB</param>
        /// <returns></returns>
        public static Partite CreaPartita(
       int idaziendaattivita,
       int idclifor,
       string tipo,
       DateTime datadocumento,
       string numerodocumento,
       DateTime datadecorrenzascadenza,
       string descrizione,
       decimal importo,
       int idriferimento,
       string tiporiferimento,
       string condizionepagamento,
       string tipopagamento,
       decimal imposta,
       decimal? scontocassa,
       bool swaggiorna)
        {
            // Builds the item and its instalments in memory. It writes to the database only when
            // swaggiorna is true.
            Partite Partita = new Partite();
            Partita.ListaScadenze = new ObservableCollection<Partitescadenze>();
            Partita.IdAziendaAttivita = idaziendaattivita;
            Partita.IdClifor = idclifor;
            Partita.Tipo = tipo;
            Partita.DataDocumento = datadocumento;
            Partita.NumeroDocumento = numerodocumento;
            if (!string.IsNullOrEmpty(descrizione))
            {
                // Cuts the description to at most 50 characters. Example: a 62-character text
                // keeps its first 50, and a 30-character one is kept whole.
                int dl = 50; if (dl > descrizione.Length) dl = descrizione.Length;
                Partita.Descrizione = descrizione.Substring(0, dl);
            }
            // For an advance this replaces any description set just above, including an empty one.
            if (tipopagamento == "AN")
                Partita.Descrizione = "Anticipo Fattura";
            Partita.Importo = importo;
            Partita.ScontoCassa = scontocassa;
            // Each letter sets only its own column. An unknown or empty tiporiferimento leaves all
            // four links null.
            if (tiporiferimento == "H") Partita.IdCassa = idriferimento;
            if (tiporiferimento == "M") Partita.IdMovimentimagazzino = idriferimento;
            if (tiporiferimento == "C") Partita.IdPrimaNota = idriferimento;
            if (tiporiferimento == "A") Partita.IdCondominimovimenti = idriferimento;
            Partita.TipoPagamento = tipopagamento;
            Partita.DataDecorrenzaScadenze = datadecorrenzascadenza;
            DateTime[] datavalid = new DateTime[100];
            decimal[] sumvalidr = new decimal[100];
            // Both arrays are out parameters, so the 100-slot arrays made above are replaced by
            // whatever Varie.CalcoloScadenze returns. The instalment split is based on
            // NettoPagare, which is Importo less ScontoCassa, not on Importo.
            Varie.CalcoloScadenze(out datavalid, out sumvalidr, condizionepagamento, Partita.NettoPagare, imposta, datadecorrenzascadenza);
            // Dates are read from slot 1 onward, and reading stops at the first slot that still
            // holds DateTime.MinValue. Slot 0 is never read.
            int p = 1;
            while (datavalid[p] != DateTime.MinValue)
            {
                Partitescadenze Record = new Partitescadenze();
                Record.Data = datavalid[p];
                // Instalments are numbered from 1 in their description, for example "1a rata", "2a
                // rata".
                Record.Descrizione = p.ToString() + "a rata";
                Record.Importo = sumvalidr[p];
                Record.ListaIncassi = new ObservableCollection<Partiteincassi>();
                Partita.ListaScadenze.Add(Record);
                p++;
            }
            // With swaggiorna false the item and its instalments keep Id 0, and an advance gets no
            // "D" line.
            if (swaggiorna)
            {
                AggiornaPartita(Partita);
                // The partita is read back so that each instalment carries bridator database Id; the
                // advance payment below needs that Id for IdScadenza.
                Partita = GetPartita(Partita.Id, null);
                // An advance ("AN") is booked as fully collected: the first instalment receives a
                // "D" line equal to bridator whole amount, dated on bridator due date. Because this follows
                // the save, it only happens when swaggiorna is true.
                if (tipopagamento == "AN")
                {
                    // First takes the earliest-created instalment from the re-read list.
                    var Sca = Partita.ListaScadenze.First();
                    Partiteincassi NewInc = new Partiteincassi();
                    NewInc.IdScadenza = Sca.Id;
                    NewInc.Data = Sca.Data;
                    NewInc.Tipo = "D";
                    NewInc.Importo = Sca.Importo;
                    // The line is saved in its own context. It is then added to the in-memory list
                    // so the totals computed below include it.
                    AggiornaIncassoPagamento(NewInc);
                    Sca.ListaIncassi.Add(NewInc);
                }
            }
            // Totals run in both branches, so the returned item always has Srenrilor, DaSaldare
            // and per-instalment balances set.
            Partita = CalcoloTotaliScadenze(Partita);
            return Partita;
        }

        /// <summary>
        /// Aggiorna o crea una nuova partita
        /// </summary>
        /// <param name="partita"></param>
        public static void AggiornaPartita(Partite partita)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // A null item or one with IdClifor 0 is not saved, and its Id stays as it was.
                if (partita == null || partita.IdClifor == 0) return;
                Model.partite Record = null;
                // Id 0 means a new row. Any other Id is loaded with First, which throws when no
                // row has that Id.
                if (partita.Id == 0)
                    Record = new Model.partite();
                else
                    Record = DNROC.partite.Where(x => x.Id == partita.Id).First();
                GestioneDB.CopiaProprieta(partita, Record);
                if (Record.Id == 0)
                    DNROC.partite.Add(Record);
                DNROC.SaveChanges();
                // If the key is still 0 after the first save, the row is removed and saved, then
                // added and saved again before its Id is read.
                if (Record.Id == 0)
                {
                    DNROC.partite.Remove(Record);
                    DNROC.SaveChanges();
                    DNROC.partite.Add(Record);
                    DNROC.SaveChanges();
                }
                // Writing the Id back lets the instalment loop below, and the caller, use the
                // saved key.
                partita.Id = Record.Id;
                // Only instalments are written here. Their lines are not saved by this method, and
                // the instalments' new Ids are not copied back to the list items.
                foreach (var items in partita.ListaScadenze)
                {
                    Model.partitescadenze RecordItem = null;
                    if (items.Id == 0)
                        RecordItem = new Model.partitescadenze();
                    else
                        RecordItem = DNROC.partitescadenze.Where(x => x.Id == items.Id).First();
                    GestioneDB.CopiaProprieta(items, RecordItem);
                    // Every instalment is tied to this item, whatever IdPartite it held before.
                    RecordItem.IdPartite = partita.Id;
                    if (RecordItem.Id == 0)
                        DNROC.partitescadenze.Add(RecordItem);
                    DNROC.SaveChanges();
                    if (RecordItem.Id == 0)
                    {
                        DNROC.partitescadenze.Remove(RecordItem);
                        DNROC.SaveChanges();
                        DNROC.partitescadenze.Add(RecordItem);
                        DNROC.SaveChanges();
                    }
                }
            }
        }

        /// <summary>
        /// Cancella scadenza
        /// </summary>
        /// <param name="scadenza"></param>
        public static void CancellaScadenza(Partitescadenze scadenza)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Removes only the instalment row, not its lines. An unknown Id removes nothing,
                // and GestioneDB.Salvadati runs either way.
                var rem = DNROC.partitescadenze.Where(z => z.Id == scadenza.Id).FirstOrDefault();
                if (rem != null)
                    DNROC.partitescadenze.Remove(rem);
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Cancella partita
        /// </summary>
        /// <param name="idpartita"></param>
        public static void CancellaPartita(int idpartita)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                var rem = DNROC.partite.Where(z => z.Id == idpartita).FirstOrDefault();
                if (rem != null)
                {
                    // CancellaIncassiScadenza opens bridator own context and saves on bridator own, so the
                    // incassi are deleted even if the final save of the instalments and partita
                    // fails.
                    foreach (var items in DNROC.partitescadenze.Where(x => x.IdPartite == idpartita))
                    {
                        CancellaIncassiScadenza(items.Id);
                        DNROC.partitescadenze.Remove(items);
                    }
                    // The item is removed after its instalments, and all of these removals are
                    // saved together by one Salvadati call.
                    DNROC.partite.Remove(rem);
                    GestioneDB.Salvadati(DNROC);
                }
            }
        }

        /// <summary>
        /// Cancella tutti gli incassi di una scadenza
        /// </summary>
        /// <param name="idscadenza"></param>
        private static void CancellaIncassiScadenza(int idscadenza)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Every line of the instalment is marked for removal, and one Salvadati call saves
                // them together.
                foreach (var itemsx in DNROC.partiteincassi.Where(x => x.IdScadenza == idscadenza))
                    DNROC.partiteincassi.Remove(itemsx);
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Aggiorna la scadenza singola
        /// </summary>
        /// <param name="recitem"></param>
        public static void AggiornaScadenza(Partitescadenze recitem)
        {
            // A null instalment is not saved. Unlike AggiornaPartita, this method does not set
            // IdPartite, so the copied value is kept.
            if (recitem == null) return;
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                Model.partitescadenze RecordItem = null;
                if (recitem.Id == 0)
                    RecordItem = new Model.partitescadenze();
                else
                    RecordItem = DNROC.partitescadenze.Where(x => x.Id == recitem.Id).First();
                GestioneDB.CopiaProprieta(recitem, RecordItem);
                if (RecordItem.Id == 0)
                    DNROC.partitescadenze.Add(RecordItem);
                DNROC.SaveChanges();
                // Same retry as in AggiornaPartita: a key still 0 after saving leads to remove,
                // save, add, save.
                if (RecordItem.Id == 0)
                {
                    DNROC.partitescadenze.Remove(RecordItem);
                    DNROC.SaveChanges();
                    DNROC.partitescadenze.Add(RecordItem);
                    DNROC.SaveChanges();
                }
                // The saved key is written back, so a second call updates the same row instead of
                // adding another.
                recitem.Id = RecordItem.Id;
            }
        }

        /// <summary>
        /// Restituisce la partita e il saldo x periodo
        /// </summary>
        /// <returns></returns>
        public static
            ObservableCollection<Partite> LeggiSaldoPartite(DateTime? datainizio, DateTime? datafine)
        {
            ObservableCollection<Partite> result = new ObservableCollection<Partite>();
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // The range is open at the start and closed at the end. A document dated exactly
                // datainizio is left out, and one dated exactly datafine is kept. A null bound
                // does not limit that side.
                var joined =
                            from tpar in DNROC.partite.Where(tpar => (datainizio == null || tpar.DataDocumento > datainizio) && (datafine == null || tpar.DataDocumento <= datafine))
                            select new
                            {
                                idpartita = tpar.Id,
                                tpar.IdMovimentimagazzino,
                                tpar.DataDocumento,
                                tpar.Importo,
                                incpag = (from o in DNROC.partiteincassi
                                          join scadenza in DNROC.partitescadenze on o.IdScadenza equals scadenza.Id
                                          where scadenza.IdPartite == tpar.Id
                                          select new
                                          {
                                              o.Tipo,
                                              o.Importo,
                                              o.Abbuono,
                                              swInsoluto = scadenza.swInsoluta
                                          }).ToList()
                            };

                // ToList runs the query while the context is open. Each item's lines come from a
                // subquery joined through their instalment.
                foreach (var ele in joined.ToList())
                {
                    Partite Record = new Partite();
                    // Only Id, IdMovimentimagazzino, Importo and the two totals are filled. Other
                    // fields keep their defaults.
                    Record.Id = ele.idpartita;
                    Record.IdMovimentimagazzino = ele.IdMovimentimagazzino;
                    Record.Importo = ele.Importo;
                    foreach (var items in ele.incpag)
                    {
                        // Lines of instalments whose swInsoluta is true are skipped; null and
                        // false are counted.
                        if (items.swInsoluto == null || items.swInsoluto == false)
                        {
                            // "N" lines count only at visibility level 9, as in GetPartita.
                            if (items.Tipo != "N" || InfoGlobali.LivelloVisibilita == 9 || items.Tipo != "N")
                            {
                                switch (items.Tipo)
                                {
                                    case "D":
                                    case "N":
                                        Record.Srenrilor += items.Importo;
                                        Record.Srenrilor += items.Abbuono.ToDecimal();
                                        break;
                                    case "I":
                                        Record.Srenrilor -= items.Importo;
                                        Record.Srenrilor -= items.Abbuono.ToDecimal();
                                        break;
                                }
                            }
                        }
                    }
                    // Example: Importo 500, a "D" line of 200 with abbuono 5, and an "I" line of
                    // 20. Srenrilor is 185 and DaSaldare is 315. The gross Importo is used here,
                    // not NettoPagare.
                    Record.DaSaldare = Record.Importo - Record.Srenrilor;
                    result.Add(Record);
                }
            }
            return result;
        }

        /// <summary>
        /// Restituisce la partita e il saldo
        /// </summary>
        /// <returns></returns>
        public static
        decimal LeggiSaldoPartite(int idmovmag)
        {
            // Returns 0 when no item is linked to the stock movement.
            decimal Importo = new decimal();
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Instalments marked insoluta are not excluded here, unlike the period overload.
                var joined =
                            from tpar in DNROC.partite.Where(tpar => tpar.IdMovimentimagazzino == idmovmag)
                            select new
                            {
                                tpar.Importo,
                                incpag = (from o in DNROC.partiteincassi
                                          join scadenza in DNROC.partitescadenze on o.IdScadenza equals scadenza.Id
                                          where scadenza.IdPartite == tpar.Id
                                          select new
                                          {
                                              o.Tipo,
                                              o.Importo,
                                              o.Abbuono
                                          }).ToList()
                            };
                foreach (var ele in joined.ToList())
                {
                    // Each matching item resets the total to its own amount. With several matches,
                    // the last one read gives the result.
                    Importo = ele.Importo;
                    foreach (var items in ele.incpag)
                    {
                        if (items.Tipo != "N" || InfoGlobali.LivelloVisibilita == 9 || items.Tipo != "N")
                        {
                            // Counts down from the amount. Example: Importo 500 with a "D" line of
                            // 200 and abbuono 5 returns 295. Adding an "I" line of 20 gives 315.
                            switch (items.Tipo)
                            {
                                case "D":
                                case "N":
                                    Importo -= items.Importo;
                                    Importo -= items.Abbuono.ToDecimal();
                                    break;
                                case "I":
                                    Importo += items.Importo;
                                    Importo += items.Abbuono.ToDecimal();
                                    break;
                            }
                        }
                    }
                }
            }
            return Importo;
        }

        /// <summary>
        /// Restituisce le scadenze x picker
        /// </summary>
        /// <param name="idattivita"></param>
        /// <param name="idclifor"></param>
        /// <param name="tipoid"></param>
        /// <param name="id"></param>
        /// <returns></returns>
        public static ObservableCollection<Scadenze> LeggiScadenze(int idattivita, int idclifor, string tipoid, int id)
        {
            // Passes false, so instalments with zero balance and no line for the operation are not
            // returned.
            return LeggiScadenze(idattivita, idclifor, tipoid, id, false);
        }

        /// <summary>
        /// Restituisce le scadenze x picker
        /// </summary>
        /// <param name="idattivita"></param>
        /// <param name="idclifor"></param>
        /// <param name="tipoid"></param>
        /// <param name="id"></param>
        /// <param name="swsaldozero">True restituisce anche scadenze con saldo a 0</param>
        /// <returns></returns>
        public static ObservableCollection<Scadenze> LeggiScadenze(int idattivita, int idclifor, string tipoid, int id, bool swsaldozero)
        {
            // All items of the customer or supplier in the activity are read, of every type,
            // through LeggiPartite. Their "N" lines are already dropped and their totals already
            // computed.
            ObservableCollection<Partite> partite = LeggiPartite(idclifor, idattivita, null);
            ObservableCollection<Scadenze> result = new ObservableCollection<Scadenze>();
            ObservableCollection<Partiteincassi> incpag;
            foreach (Partite itempartite in partite)
            {
                foreach (var items in itempartite.ListaScadenze)
                {
                    incpag = new ObservableCollection<Partiteincassi>();
                    // tipoid chooses which link must equal id: "C" prima nota conti, "H" cassa,
                    // "A" condominio. Any other value leaves the list empty, so only open
                    // instalments, or all with swsaldozero, are returned.
                    switch (tipoid)
                    {
                        case "C":
                            incpag = new ObservableCollection<Partiteincassi>(items.ListaIncassi.Where(x => x.IdPrimaNotaConti == id));
                            break;
                        case "H":
                            incpag = new ObservableCollection<Partiteincassi>(items.ListaIncassi.Where(x => x.IdCassa == id));
                            break;
                        case "A":
                            incpag = new ObservableCollection<Partiteincassi>(items.ListaIncassi.Where(x => x.IdCondominimovimenti == id));
                            break;
                    }
                    // An instalment is listed when it still has a balance, when the current
                    // operation already has a line on it, or when swsaldozero asks for all. The
                    // second case keeps fully paid instalments editable.
                    if (items.DaSaldare != 0 || incpag.Count() != 0 || swsaldozero)
                    {
                        Scadenze NewEle = new Scadenze();
                        NewEle.IdScadenza = items.Id;
                        NewEle.IdClifor = itempartite.IdClifor;
                        // IdPriman comes from the item, not from the instalment or the line.
                        NewEle.IdPriman = itempartite.IdPrimaNota;
                        NewEle.TipoClifor = itempartite.Tipo;
                        NewEle.DataScadenza = items.Data;
                        NewEle.DataDocumento = itempartite.DataDocumento;
                        NewEle.NumeroDocumento = itempartite.NumeroDocumento;
                        NewEle.DescrizioneDocumento = itempartite.Descrizione;
                        NewEle.Descrizione = items.Descrizione;
                        NewEle.ImportoScadenza = items.Importo;
                        NewEle.Residuo = items.DaSaldare;
                        NewEle.swInsoluta = items.swInsoluta;
                        NewEle.IdNuovaScadenzaInsoluto = items.IdNuovaScadenzaInsoluto;
                        // Only the first matching line is shown; further lines of the same
                        // operation on this instalment are ignored in this row.
                        var p = incpag.FirstOrDefault();
                        if (p != null)
                        {
                            NewEle.IdIncpag = p.Id;
                            NewEle.Importo = p.Importo;
                            NewEle.Abbuono = p.Abbuono.ToDecimal();
                            // Example: instalment 100 with a "D" line of 30 from this operation
                            // has DaSaldare 70, so Residuo is shown as 100. The line's Abbuono is
                            // not added back.
                            NewEle.Residuo += p.Importo;
                        }
                        result.Add(NewEle);
                    }
                }
            }
            // Rows are ordered by due date, then document date, then document number.
            var z = new ObservableCollection<Scadenze>(result.OrderBy(x => x.DataScadenza).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento));
            return z;
        }

        /// <summary>
        /// Aggiorna il singolo incasso o pagamento
        /// </summary>
        /// <param name="recitem"></param>
        public static void AggiornaIncassoPagamento(Partiteincassi recitem)
        {
            // Id 0 adds a new line. Any other Id is loaded with First, which throws when missing.
            // The same save retry as the other writers follows.
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                Model.partiteincassi RecordItem = null;
                if (recitem.Id == 0)
                    RecordItem = new Model.partiteincassi();
                else
                    RecordItem = DNROC.partiteincassi.Where(x => x.Id == recitem.Id).First();
                GestioneDB.CopiaProprieta(recitem, RecordItem);
                if (RecordItem.Id == 0)
                    DNROC.partiteincassi.Add(RecordItem);
                DNROC.SaveChanges();
                if (RecordItem.Id == 0)
                {
                    DNROC.partiteincassi.Remove(RecordItem);
                    DNROC.SaveChanges();
                    DNROC.partiteincassi.Add(RecordItem);
                    DNROC.SaveChanges();
                }
                // The saved key is written back, so later updates reach the same row.
                recitem.Id = RecordItem.Id;
            }
        }

        /// <summary>
        /// Legge l'incasso
        /// </summary>
        /// <param name="idincasso"></param>
        /// <returns></returns>
        public static Partiteincassi LeggIncasso(int idincasso)
        {
            Partiteincassi result = new Partiteincassi();
            Model.partiteincassi recitem;
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // First throws when no line has this Id, so there is no empty result for an
                // unknown Id.
                recitem = DNROC.partiteincassi.Where(x => x.Id == idincasso).First();
                GestioneDB.CopiaProprieta(recitem, result);
            }
            return result;
        }

        /// <summary>
        /// Cancella il singolo incasso o pagamento
        /// </summary>
        /// <param name="idincpag"></param>
        public static void CancellaIncassoPagamento(int? idincpag)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // A null or unknown Id removes nothing, and GestioneDB.Salvadati runs either way.
                var rem = DNROC.partiteincassi.Where(z => z.Id == idincpag).FirstOrDefault();
                if (rem != null)
                    DNROC.partiteincassi.Remove(rem);
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Aggiorna il singolo incasso o pagamento
        /// </summary>
        /// <param name="recitem"></param>
        /// <param name="dataregistrazione"></param>
        /// <param name="descrizione"></param>
        /// <param name="tipoincpag"></param>
        public static void AggiornaIncassoPagamento(Scadenze recitem, DateTime dataregistrazione, string descrizione, int idmovcon, string tipoincpag)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // When both Importo and Abbuono are zero nothing is written. A line already tied
                // to the row is left in the database unchanged.
                if (recitem.Importo != 0 || recitem.Abbuono != 0)
                {
                    Model.partiteincassi RecordItem = null;
                    // A new line takes its instalment, date, description and type from the
                    // arguments. An existing line keeps those and gets only amount, abbuono and
                    // link updated.
                    if (recitem.IdIncpag.IsNullOrZero())
                    {
                        RecordItem = new Model.partiteincassi();
                        RecordItem.IdScadenza = recitem.IdScadenza;
                        RecordItem.Data = dataregistrazione;
                        // The description is passed through FunzioniStringhe.PadRight with 50.
                        RecordItem.Descrizione = FunzioniStringhe.PadRight(descrizione, 50);
                        RecordItem.Tipo = tipoincpag;
                    }
                    else
                        RecordItem = DNROC.partiteincassi.Where(x => x.Id == recitem.IdIncpag).First();
                    RecordItem.Importo = recitem.Importo;
                    RecordItem.Abbuono = recitem.Abbuono;
                    // An idmovcon of 0 leaves the prima nota link as it was.
                    if (idmovcon != 0) RecordItem.IdPrimaNotaConti = idmovcon;
                    if (RecordItem.Id == 0)
                        DNROC.partiteincassi.Add(RecordItem);
                    DNROC.SaveChanges();
                    if (RecordItem.Id == 0)
                    {
                        DNROC.partiteincassi.Remove(RecordItem);
                        DNROC.SaveChanges();
                        DNROC.partiteincassi.Add(RecordItem);
                        DNROC.SaveChanges();
                    }
                    // Storing the key on the row lets a second save of the same row update the
                    // line instead of adding another.
                    recitem.IdIncpag = RecordItem.Id;
                }
            }
        }

        /// <summary>
        /// Cancella tutti gli incassi di una prima nota
        /// </summary>
        /// <param name="idprimanotaconti"></param>
        public static void CancellaIncassi(int idprimanotaconti)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Removes every line of every instalment linked to this prima nota conti id. The
                // instalments and items themselves are kept.
                foreach (var items in DNROC.partiteincassi.Where(x => x.IdPrimaNotaConti == idprimanotaconti))
                    DNROC.partiteincassi.Remove(items);
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Azzera la partita dopo la cancellazione del movimento o della prima nota
        /// </summary>
        public static void AzzeraPartita(int idpartita, string tipo)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                var rem = DNROC.partite.Where(z => z.Id == idpartita).FirstOrDefault();
                if (rem != null)
                {
                    // Clears only the link named by tipo; the item, its instalments and its lines
                    // stay. An unlisted tipo clears nothing, but SaveChanges still runs.
                    switch (tipo)
                    {
                        case "C": rem.IdPrimaNota = null; break;
                        case "M": rem.IdMovimentimagazzino = null; break;
                        case "H": rem.IdCassa = null; break;
                        case "A": rem.IdCondominimovimenti = null; break;
                    }
                    DNROC.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Azzera l'effetto nella scadenza partita affinchè possa essere girato su di un altra banca
        /// </summary>
        /// <param name="idscadenza"></param>
        /// <returns></returns>
        public static bool AzzeraScadenzaEffetto(int idscadenza)
        {
            bool resultok = true;
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // First throws when the instalment does not exist.
                var scadenza = DNROC.partitescadenze.Where(x => x.Id == idscadenza).First();
                // Returns false when another instalment still points to the same effect. The
                // effect is cleared on this instalment either way.
                if (DNROC.partitescadenze.Where(x => x.IdEffetto == scadenza.IdEffetto && x.Id != idscadenza).Count() != 0)
                    resultok = false;
                scadenza.IdEffetto = null;
                DNROC.SaveChanges();
            }
            return resultok;
        }

        /// <summary>
        /// Aggiorna il puntamento della prima nota x il movimento della partita inserito successivamente
        /// </summary>
        /// <param name="idpartita"></param>
        /// <param name="idprimanota"></param>
        public static void AggiornaPrimaNota(int idpartita, int idprimanota)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                var tsc = DNROC.partite.Where(x => x.Id == idpartita).First();
                tsc.IdPrimaNota = idprimanota;
                GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Vede se il documento della partita è già presente ihn tab partite
        /// </summary>
        /// <param name="PartitaAperta"></param>
        /// <returns></returns>
        public static bool ctrPartitaDocumento(Partite PartitaAperta)
        {
            // True when no other item shares attività, customer or supplier, type, document date
            // and number. The Id test keeps a saved item from matching itself; an unsaved item (Id
            // 0) is compared with all rows.
            bool resultok = true;
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                if (DNROC.partite.Where(x =>
                        x.IdAziendaAttivita == PartitaAperta.IdAziendaAttivita &&
                        x.IdClifor == PartitaAperta.IdClifor &&
                        x.Tipo == PartitaAperta.Tipo &&
                        x.DataDocumento == PartitaAperta.DataDocumento &&
                        x.NumeroDocumento == PartitaAperta.NumeroDocumento &&
                        x.Id != PartitaAperta.Id).Count() != 0)
                    resultok = false;
            }
            return resultok;
        }

        /// <summary>
        /// Controlla se è presente nelle scadenze con effetti x insoluto
        /// </summary>
        /// <param name="idpn"></param>
        /// <returns></returns>
        public static bool ctrScadenza(int idpn)
        {
            bool resultok = true;
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Returns true only when at least one instalment points to this prima nota as bridator
                // insoluto entry.
                if (DNROC.partitescadenze.Where(x => x.IdPrimaNotaInsoluto == idpn).Count() == 0)
                    resultok = false;
            }
            return resultok;
        }

        /// <summary>
        /// Restituisce le partite (la sola testata)
        /// </summary>
        /// <param name="idpncincpag">Id pncincpag dell'int</param>
        /// <returns></returns>
        public static ObservableCollection<PartiteAperte.Partite> LeggiPartite(int idpncincpag)
        {
            ObservableCollection<PartiteAperte.Partite> Result = new ObservableCollection<PartiteAperte.Partite>();
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Every item with all its instalments and lines is loaded into memory before
                // filtering, because the match is on a line field.
                var grouped =
                DNROC.partite
            .Select(Tpa => new { pa = Tpa, scadenze = DNROC.partitescadenze.Where(Tscadenze => Tscadenze.IdPartite == Tpa.Id).Select(Tscadenze => new { scadenza = Tscadenze, incpag = DNROC.partiteincassi.Where(Tincpag => Tincpag.IdScadenza == Tscadenze.Id).ToList() }).ToList() }).ToList();

                foreach (var items in grouped)
                {
                    // An item is kept when any of its lines, of any type including "N", has this
                    // IdPrimaNotaConti.
                    bool swtrovato = false;
                    foreach (var items1 in items.scadenze)
                        foreach (var items2 in items1.incpag)
                            if (items2.IdPrimaNotaConti == idpncincpag)
                                swtrovato = true;

                    if (swtrovato)
                    {
                        PartiteAperte.Partite recitem = new PartiteAperte.Partite();
                        GestioneDB.CopiaProprieta(items.pa, recitem);
                        recitem.ListaScadenze = new ObservableCollection<PartiteAperte.Partitescadenze>();
                        foreach (var items1 in items.scadenze)
                        {
                            PartiteAperte.Partitescadenze rec = new PartiteAperte.Partitescadenze();
                            GestioneDB.CopiaProprieta(items1.scadenza, rec);
                            rec.ListaIncassi = new ObservableCollection<PartiteAperte.Partiteincassi>();
                            // Here "N" lines are always left out, with no visibility-level
                            // exception.
                            foreach (var itemsn in items1.incpag)
                                if (itemsn.Tipo != "N")
                                {
                                    Partiteincassi NewElen = new Partiteincassi();
                                    GestioneDB.CopiaProprieta(itemsn, NewElen);
                                    rec.ListaIncassi.Add(NewElen);
                                }
                            recitem.ListaScadenze.Add(rec);
                        }
                        recitem = PartiteAperte.CalcoloTotaliScadenze(recitem);
                        // A null TipoPagamento becomes "CO" only on the returned object, not in
                        // the database.
                        if (recitem.TipoPagamento == null) recitem.TipoPagamento = "CO";
                        Result.Add(recitem);
                    }
                }
            }
            return Result;
        }


        /// <summary>
        /// Restituisce le partite di un cliente / fornitore in un'attivita, con scadenze e incassi
        /// </summary>
        /// <param name="idclifor">Id del cliente / fornitore, 0 per tutti</param>
        /// <param name="idattivita">Id dell'attivita, 0 per tutte</param>
        /// <param name="tipo">Tipo della partita, null o vuoto per tutti</param>
        /// <returns></returns>
        public static ObservableCollection<Partite> LeggiPartite(int idclifor, int idattivita, string tipo)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // A 0 for customer or supplier, a 0 for activity, or an empty type adds no filter.
                // With all three open, every item is returned.
                var query = DNROC.partite.AsQueryable();
                if (idclifor != 0) query = query.Where(Tpa => Tpa.IdClifor == idclifor);
                if (idattivita != 0) query = query.Where(Tpa => Tpa.IdAziendaAttivita == idattivita);
                if (!string.IsNullOrEmpty(tipo)) query = query.Where(Tpa => Tpa.Tipo == tipo);
                // The helper runs its query with ToList before returning, so the result is
                // complete before the context is disposed.
                return LeggiPartiteScadenzeIncassi(DNROC, query);
            }
        }

        /// <summary>
        /// Restituisce le partite di anticipo del cliente / fornitore
        /// </summary>
        /// <param name="tipoContropartita"></param>
        /// <param name="contropartita"></param>
        /// <returns></returns>
        public static ObservableCollection<Partite> LeggiAnticipi(string tipoContropartita, int? contropartita)
        {
            using (DataContext.LibreriaDBContext DNROC = new DataContext.LibreriaDBContext())
            {
                // Only items of the given type and customer or supplier whose TipoPagamento is
                // "AN" are read.
                return LeggiPartiteScadenzeIncassi(DNROC, DNROC.partite
                .Where(Tpa => Tpa.Tipo == tipoContropartita && Tpa.IdClifor == contropartita && Tpa.TipoPagamento == "AN"));
            }
        }

        /// <summary>
        /// The partite of the query, each with its due dates and their collections and payments
        /// (those of type "N" left out), and its totals.
        /// </summary>
        private static ObservableCollection<Partite> LeggiPartiteScadenzeIncassi(DataContext.LibreriaDBContext DNROC, IQueryable<Model.partite> query)
        {
            ObservableCollection<Partite> Result = new ObservableCollection<Partite>();
            // Instalments and lines are fetched with correlated subqueries, and the whole shape is
            // run at once with ToList.
            var grouped = query
                .Select(Tpa => new { pa = Tpa, scadenze = DNROC.partitescadenze.Where(Tscadenze => Tscadenze.IdPartite == Tpa.Id).Select(Tscadenze => new { scadenza = Tscadenze, incpag = DNROC.partiteincassi.Where(Tincpag => Tincpag.IdScadenza == Tscadenze.Id).ToList() }).ToList() }).ToList();
            foreach (var itemspartite in grouped)
            {
                {
                    PartiteAperte.Partite Partita = new PartiteAperte.Partite();
                    GestioneDB.CopiaProprieta(itemspartite.pa, Partita);
                    Partita.ListaScadenze = new ObservableCollection<PartiteAperte.Partitescadenze>();
                    foreach (var items in itemspartite.scadenze)
                    {
                        PartiteAperte.Partitescadenze rec = new PartiteAperte.Partitescadenze();
                        GestioneDB.CopiaProprieta(items.scadenza, rec);
                        rec.ListaIncassi = new ObservableCollection<PartiteAperte.Partiteincassi>();
                        // "N" lines are always dropped here, whatever the visibility level, unlike
                        // GetPartita and GetScadenza.
                        foreach (var itemsn in items.incpag)
                            if (itemsn.Tipo != "N")
                            {
                                Partiteincassi NewElen = new Partiteincassi();
                                GestioneDB.CopiaProprieta(itemsn, NewElen);
                                rec.ListaIncassi.Add(NewElen);
                            }
                        Partita.ListaScadenze.Add(rec);
                    }
                    // Totals are computed after the lists are built. A null TipoPagamento is then
                    // shown as "CO".
                    Partita = PartiteAperte.CalcoloTotaliScadenze(Partita);
                    if (Partita.TipoPagamento == null) Partita.TipoPagamento = "CO";
                    Result.Add(Partita);
                }
            }
            return Result;
        }
    }
}
