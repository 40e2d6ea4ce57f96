/*
 * Holds the bindable state of a WPF hotel bill screen: lookup lists for combos, filter values, the
 * current cash document with its deposits, payments and detail lines, flags that switch actions
 * and panels on or off, and the totals of two split bills. Nearly all properties wrap a private
 * backing field and raise PropertyChanged on each assignment, with no equality check, so even
 * setting the same value again notifies the view. swRestituzioneCredito has the most logic: it
 * reallocates the card-backed deposits of CassaCorrente, recomputes the deposit total and its
 * note, then refreshes the totals. DifferenzaConti also picks the brush exposed by
 * ColoreDifferenzaConti. The confirm, parking and print-all actions are DelegateCommand properties
 * that only this class can assign.
 */
using Conto.Model;
using Conto.ModelView;
using Conto.View;
using Conto.Tavoli;
using Conto.DataAccess;
using Conto.Utilities;
using Controlli.Command;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Difetti;
using LibreriaHotel.Model;
using LibreriaStampe.Stampe;
using LibreriaModelStampe.Model;
using LibreriaWS.Zucchetti;
using Main.ModelView;
using Main.Utilities;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria.Controls;
using Controlli.Dialog;
using Libreria.GestioneTabelle;
using Conto.ModelView.WPF;
using Libreria.Utilita;
using Libreria;
using Microsoft.EntityFrameworkCore.Migrations;
using System.ComponentModel.Design;
using System.Security.Cryptography;
using System.Collections.ObjectModel;
using System.Windows.Media;
using Controlli.Classi;

namespace Conto.VVModel
{
    public partial class ContoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// A public field, not a property, so pushing, popping or replacing it raises no
        /// PropertyChanged and bindings do not see it change. Being a Stack, the last control
        /// pushed is the first one returned by Pop or Peek.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// This is an auto-property with no change notification of bridator own. It is set only through
        /// the DifferenzaConti setter, which raises "ColoreDifferenzaConti" by name on bridator behalf.
        /// </summary>
        public Brush ColoreDifferenzaConti { get; set; }

        private ContoProvider provider;
        #region "Proprietà"
        /// <summary>
        /// Backing fields for the notifying properties below. Code inside the class should assign
        /// through the property, because writing a field directly stores the value without raising
        /// PropertyChanged, and the view keeps showing the old value.
        /// </summary>
        private Visibility swstampavisibile;
        private Visibility swconfermavisibile;
        private Visibility swparcheggiovisibile;
        private Visibility visibilitacarte;
        private Visibility visibilitaperconto;
        private bool swrestituzionecredito;
        private bool swdisattivazionecarte;
        private bool swcambiatipoconto;
        private Strutturericettive strutturacorrente;
        private Strutturericettive strutturacombo;
        private ObservableCollection<Strutturericettive> listastrutture;
        private ObservableCollection<Servizi> listaservizi;
        private ObservableCollection<Servizi> listaarrangiamenti;
        private ObservableCollection<Reparti> listareparti;
        private ObservableCollection<Reparti> listarepartimanipolazione;
        private ObservableCollection<Tabelle> listaaddebito;
        private ObservableCollection<Tabelle> listatipiconto;
        private string tipoconto;
        private ObservableCollection<Tabelle> listatipicalcolo;
        private string tipocalcolo;
        private bool swcalcolotassasoggiorno;
        private bool swsolotassasoggiorno;
        private bool swnotteesclusa;
        private bool swraggruppamentoaddebiti;
        private bool swraggruppamentoarrangiamenti;
        private bool swesclusionesoggiorno;
        private bool swesclraggrupristorante;
        private bool swesclusioneextra;
        private bool swcontopercamera;
        private ObservableCollection<Destinatari> listaentita;
        private Destinatari entitafiltro;
        private DateTime datafiltro;
        private DateTime? datapartenzacamerecasa;
        private ObservableCollection<Destinatari> listadestinatari;
        private ObservableCollection<Destinatari> listadestinataripaganti;
        private ObservableCollection<Destinatari> listapackage;
        private ObservableCollection<string> listacamerepartenza;
        private string camerafiltro;
        private ObservableCollection<Destinatari> listaospiti;
        private Destinatari ospitefiltro;
        private ObservableCollection<Prenotazioni> listaprenotazioni;
        private Prenotazioni prenotazionefiltro;
        private ObservableCollection<Destinatari> listadestinatariconto;
        private ObservableCollection<Cassa> listacassa;
        private Cassa cassacorrente;
        private ObservableCollection<ContiHotel> listaconti;
        private bool swescludiperconto;
        private bool swstampareparto;
        private ObservableCollection<Tipiincassi> listatipiincasso;
        private Tipiincassi tipoincassocontanti;
        private Tipiincassi tipoincassosplitpayment;
        private Tipiincassi tipoincassobonusvacanza;
        private bool swabilitaincasso;
        private Cassaincassi cassaincassicorrente;
        private ObservableCollection<Clifor> listaclifor;
        private bool swabilitasospeso;
        private Partite sospesocorrente;
        private bool swabilitaacconto;
        private Cassaacconti accontocorrente;
        private bool swabilitaparcheggio;
        private bool swabilitaprossimo;
        private ObservableCollection<Codiciiva> listacodiciiva;
        private Addebiti addebitocorrente;
        private Reparti repartoprecedente;
        private Servizi servizioprecedente;
        private WPFContoAddebito wpfaddebito;
        private ObservableCollection<Reparti> listarepartiaddebito;
        /// <summary>
        /// Stored as a byte, so the value behind ContoDestinazione can only range from 0 to 255; a
        /// larger number cannot be held here.
        /// </summary>
        private byte contodestinazione;
        private bool swnodefinitivo;
        private Parametritassasoggiorno parametritassasoggiorno;
        private WPFComponentePagante wpfpagante;
        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagraficatutte;
        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagrafica;
        private bool swcaricamentoterminato;
        private bool swcontodaparcheggio;
        private ObservableCollection<CamereCasa> listacamerecasa;
        private string packagenumberfiltro;
        private string avvisi;
        private ObservableCollection<CarteAddebito> elencocarte;
        private CarteAddebito selezionecarta;
        private string testoelencocarte;
        private Destinatari destinatariointestazione;
        private ObservableCollection<OspitiParcheggio> listaparcheggio;
        private bool swbloccaaddebiti;
        private ObservableCollection<Addebiti> listaaddebitidivisione;
        private Cassadettaglio cassadettagliocorrente;
        private bool swabilitadettaglio;
        private bool swabilitamodifica;
        private int contoattivo;
        /// <summary>
        /// The totals and tax amounts are nullable, so "not computed" (null) stays distinct from a
        /// real zero, and binding code must allow for null.
        /// </summary>
        private decimal? totaledocumento1;
        private decimal? totaledocumento2;
        private decimal? importotaxsogg1;
        private decimal? importotaxsogg2;
        private decimal? differenzaconti;
        private ObservableCollection<Cassadettaglio> listaconto1;
        private ObservableCollection<Cassadettaglio> listaconto2;
        private ObservableCollection<Servizi> listaservizimanipolazione;
        private Brush coloredifferenzaconti;
        private decimal? importocontodivisione1;
        private decimal? importocontodivisione2;
        private ObservableCollection<Lingue> listalingue;
        private Lingue linguapreconto;
        private ObservableCollection<Traduzioni> listatraduzioni;
        private int tipocontoesterno;
        private bool swpdf;
        private string emailpdf;
        private int? idanagraficafatturazione;
        #endregion
        #region "Eventi"
        /// <summary>
        /// Every property below raises this event with bridator own name as a string literal, except
        /// ListaCamerePartenza, which uses nameof. If a property is renamed, bridator literal must be
        /// renamed with it, or bindings stop updating without any error.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;
        #endregion

        /// <summary>
        /// The Visibility properties carry a WPF Visibility value rather than a bool, so the view
        /// can bind an element's Visibility to them directly. Collapsed also removes the element
        /// from layout, while Hidden keeps its space.
        /// </summary>
        public Visibility swStampaVisibile
        {
            get { return swstampavisibile; }
            set
            {
                swstampavisibile = value;
                this.OnPropertyChanged("swStampaVisibile");
            }
        }

        public Visibility swConfermaVisibile
        {
            get { return swconfermavisibile; }
            set
            {
                swconfermavisibile = value;
                this.OnPropertyChanged("swConfermaVisibile");
            }
        }

        public Visibility swParcheggioVisibile
        {
            get { return swparcheggiovisibile; }
            set
            {
                swparcheggiovisibile = value;
                this.OnPropertyChanged("swParcheggioVisibile");
            }
        }

        public Visibility VisibilitaCarte
        {
            get { return visibilitacarte; }
            set
            {
                visibilitacarte = value;
                this.OnPropertyChanged("VisibilitaCarte");
            }
        }

        public Visibility VisibilitaPerConto
        {
            get { return visibilitaperconto; }
            set
            {
                visibilitaperconto = value;
                this.OnPropertyChanged("VisibilitaPerConto");
            }
        }

        /// <summary>
        /// Toggling this flag does more than store it. It rewrites the applied amount of every
        /// card-backed deposit on CassaCorrente, rebuilds CaparraDeposito and the note, and then
        /// recalculates the totals. CassaCorrente and bridator ListaAcconti must therefore be set before
        /// this property is assigned, or the setter fails.
        /// </summary>
        public bool swRestituzioneCredito
        {
            get { return swrestituzionecredito; }
            set
            {
                // The field is stored before the branch below, so the getter read in the if test
                // already returns the new value. Assigning the same value again still reruns the
                // whole recalculation.
                swrestituzionecredito = value;
                // The flag change is announced before the amounts are rewritten, so a listener
                // that reacts at once still sees the old deposit amounts and totals.
                this.OnPropertyChanged("swRestituzioneCredito");
                #region "Restituzione Credito"
                // When credit is refunded, each deposit tied to a card (IdCarta not null) is
                // applied for bridator whole residual, whatever the document total. Deposits without a
                // card are not touched in either branch.
                if (this.swRestituzioneCredito)
                {
                    // Refund mode: each card-backed deposit is applied in full. For example,
                    // residuals of 80 and 30 against a document total of 50 end with amounts 80
                    // and 30, a total applied of 110.
                    foreach (Cassaacconti ca in this.CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.IdCarta != null))
                    {
                        ca.Importo = ca.Residuo;
                    }
                }
                else
                {
                    // Normal mode: the document total is shared out across the card-backed
                    // deposits in list order. With a total of 100 and residuals 60 and 70, the
                    // first gets 60, leaving 40, and the second gets 40, leaving 0. Any later card
                    // deposit gets 0.
                    decimal TotCalcolo = this.CassaCorrente.TotaleDocumento.ToDecimal();
                    foreach (Cassaacconti ca in this.CassaCorrente.ListaAcconti.Where(x => x.CassaAcconto.IdCarta != null))
                    {
                        // Every card-backed deposit is first reset to 0, so a deposit reached
                        // after the total is used up ends at 0 instead of keeping an amount from
                        // an earlier pass.
                        ca.Importo = 0;
                        // Once the running total reaches exactly 0, the rest of the loop only
                        // performs the reset above, so the list order decides which deposits are
                        // used.
                        if (TotCalcolo != 0)
                        {
                            // The greater-or-equal test means a residual that exactly matches what
                            // is left is applied in full, and the running total drops to 0 on the
                            // next line.
                            if (ca.Residuo >= TotCalcolo)
                                ca.Importo = TotCalcolo;
                            else
                                ca.Importo = ca.Residuo;
                            // The remaining total shrinks by what this deposit just took, so the
                            // amounts given to card deposits never add up to more than the
                            // starting total when that total is positive.
                            TotCalcolo -= ca.Importo;
                        }
                    }
                }

                // Reset to null before summing, so toggling the flag repeatedly does not add the
                // same residuals again on top of an earlier sum.
                this.CassaCorrente.CaparraDeposito = null;
                // This loop covers all deposits, card-backed or not. It adds the residual, not the
                // applied amount, so the result does not depend on which branch ran above.
                foreach (Cassaacconti ca in this.CassaCorrente.ListaAcconti)
                {
                    // Deposits whose document type is RF or FT are left out of the sum; any other
                    // type, including null, is added through AggiungiValore. If no deposit
                    // qualifies, CaparraDeposito stays null.
                    if (ca.CassaAcconto.TipoDocumento != "RF" && ca.CassaAcconto.TipoDocumento != "FT")
                        this.CassaCorrente.CaparraDeposito = this.CassaCorrente.CaparraDeposito.AggiungiValore(ca.Residuo);
                }
                // The note is written only when one of the three listed licence codes is in use or
                // the hotel setting swEsposizioneCaparra is true, and there is a deposit sum.
                // Because of short-circuiting, DatiGeneraliHotel is read only when the licence
                // code is not one of the three. When the condition fails, Note is not cleared and
                // keeps whatever it held before.
                if ((InfoGlobali.LicenzaUso == "335" || InfoGlobali.LicenzaUso == "843" || InfoGlobali.LicenzaUso == "859" || this.DatiGeneraliHotel.swEsposizioneCaparra == true)
                    && this.CassaCorrente.CaparraDeposito != null)
                    this.CassaCorrente.Note = "A detrarre caparra per " + this.CassaCorrente.CaparraDeposito + " Euro";
                #endregion

                // The totals are refreshed after the deposit amounts are rewritten, and the cash
                // amount after the totals, so both are computed from the new amounts.
                this.AggiornaTotaleDocumento();
                this.AggiornaContante();
            }
        }

        /// <summary>
        /// A plain flag. Unlike swRestituzioneCredito, setting it triggers no recalculation here.
        /// </summary>
        public bool swDisattivazioneCarte
        {
            get { return swdisattivazionecarte; }
            set
            {
                swdisattivazionecarte = value;
                this.OnPropertyChanged("swDisattivazioneCarte");
            }
        }

        public bool swCambiaTipoConto
        {
            get { return swcambiatipoconto; }
            set
            {
                swcambiatipoconto = value;
                this.OnPropertyChanged("swCambiaTipoConto");
            }
        }

        /// <summary>
        /// An auto-property with no change notification, so replacing it does not refresh bindings.
        /// swRestituzioneCredito dereferences it when the licence code is not one of the three
        /// listed there, so it must be non-null before that flag is set in that case.
        /// </summary>
        public Obvitix DatiGeneraliHotel { get; set; }

        /// <summary>
        /// StrutturaCorrente and StrutturaCombo are two separate fields of the same type; setting
        /// one does not change the other.
        /// </summary>
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                this.OnPropertyChanged("StrutturaCorrente");
            }
        }

        public Strutturericettive StrutturaCombo
        {
            get { return strutturacombo; }
            set
            {
                strutturacombo = value;
                this.OnPropertyChanged("StrutturaCombo");
            }
        }

        /// <summary>
        /// The collection setters notify only when the whole collection is replaced. Adding or
        /// removing items on the existing ObservableCollection is reported by the collection
        /// itself, without going through these setters.
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                this.OnPropertyChanged("ListaStrutture");
            }
        }

        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                this.OnPropertyChanged("ListaServizi");
            }
        }

        public ObservableCollection<Servizi> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set
            {
                listaarrangiamenti = value;
                this.OnPropertyChanged("ListaArrangiamenti");
            }
        }

        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                this.OnPropertyChanged("ListaReparti");
            }
        }

        public ObservableCollection<Reparti> ListaRepartiManipolazione
        {
            get { return listarepartimanipolazione; }
            set
            {
                listarepartimanipolazione = value;
                this.OnPropertyChanged("ListaRepartiManipolazione");
            }
        }

        public ObservableCollection<Tabelle> ListaAddebito
        {
            get { return listaaddebito; }
            set
            {
                listaaddebito = value;
                this.OnPropertyChanged("ListaAddebito");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiConto
        {
            get { return listatipiconto; }
            set
            {
                listatipiconto = value;
                this.OnPropertyChanged("ListaTipiConto");
            }
        }

        /// <summary>
        /// Held as a plain string, not as a Tabelle item, so nothing here checks that the value
        /// matches an entry of ListaTipiConto.
        /// </summary>
        public string TipoConto
        {
            get { return tipoconto; }
            set
            {
                tipoconto = value;
                this.OnPropertyChanged("TipoConto");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiCalcolo
        {
            get { return listatipicalcolo; }
            set
            {
                listatipicalcolo = value;
                this.OnPropertyChanged("ListaTipiCalcolo");
            }
        }

        /// <summary>
        /// Like TipoConto, a free string with no check against ListaTipiCalcolo.
        /// </summary>
        public string TipoCalcolo
        {
            get { return tipocalcolo; }
            set
            {
                tipocalcolo = value;
                this.OnPropertyChanged("TipoCalcolo");
            }
        }

        /// <summary>
        /// The tourist-tax flags are independent booleans; setting swSoloTassaSoggiorno does not
        /// change swCalcoloTassaSoggiorno or any other flag here.
        /// </summary>
        public bool swCalcoloTassaSoggiorno
        {
            get { return swcalcolotassasoggiorno; }
            set
            {
                swcalcolotassasoggiorno = value;
                this.OnPropertyChanged("swCalcoloTassaSoggiorno");
            }
        }

        public bool swSoloTassaSoggiorno
        {
            get { return swsolotassasoggiorno; }
            set
            {
                swsolotassasoggiorno = value;
                this.OnPropertyChanged("swSoloTassaSoggiorno");
            }
        }

        public bool swNotteEsclusa
        {
            get { return swnotteesclusa; }
            set
            {
                swnotteesclusa = value;
                this.OnPropertyChanged("swNotteEsclusa");
            }
        }

        public bool swRaggruppamentoAddebiti
        {
            get { return swraggruppamentoaddebiti; }
            set
            {
                swraggruppamentoaddebiti = value;
                this.OnPropertyChanged("swRaggruppamentoAddebiti");
            }
        }

        public bool swRaggruppamentoArrangiamenti
        {
            get { return swraggruppamentoarrangiamenti; }
            set
            {
                swraggruppamentoarrangiamenti = value;
                this.OnPropertyChanged("swRaggruppamentoArrangiamenti");
            }
        }

        public bool swEsclusioneSoggiorno
        {
            get { return swesclusionesoggiorno; }
            set
            {
                swesclusionesoggiorno = value;
                this.OnPropertyChanged("swEsclusioneSoggiorno");
            }
        }

        public bool swEsclRaggrupRistorante
        {
            get { return swesclraggrupristorante; }
            set
            {
                swesclraggrupristorante = value;
                this.OnPropertyChanged("swEsclRaggrupRistorante");
            }
        }

        public bool swEsclusioneExtra
        {
            get { return swesclusioneextra; }
            set
            {
                swesclusioneextra = value;
                this.OnPropertyChanged("swEsclusioneExtra");
            }
        }

        public bool swContoPerCamera
        {
            get { return swcontopercamera; }
            set
            {
                swcontopercamera = value;
                this.OnPropertyChanged("swContoPerCamera");
            }
        }

        public ObservableCollection<Destinatari> ListaEntita
        {
            get { return listaentita; }
            set
            {
                listaentita = value;
                this.OnPropertyChanged("ListaEntita");
            }
        }

        public Destinatari EntitaFiltro
        {
            get { return entitafiltro; }
            set
            {
                entitafiltro = value;
                this.OnPropertyChanged("EntitaFiltro");
            }
        }

        /// <summary>
        /// A non-nullable DateTime, so until it is first assigned it holds DateTime.MinValue rather
        /// than null.
        /// </summary>
        public DateTime DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                this.OnPropertyChanged("DataFiltro");
            }
        }

        /// <summary>
        /// Nullable, unlike DataFiltro, so an unset departure date is null.
        /// </summary>
        public DateTime? DataPartenzaCamereCasa
        {
            get { return datapartenzacamerecasa; }
            set
            {
                datapartenzacamerecasa = value;
                this.OnPropertyChanged("DataPartenzaCamereCasa");
            }
        }

        public ObservableCollection<Destinatari> ListaDestinatari
        {
            get { return listadestinatari; }
            set
            {
                listadestinatari = value;
                this.OnPropertyChanged("ListaDestinatari");
            }
        }

        public ObservableCollection<Destinatari> ListaDestinatariPaganti
        {
            get { return listadestinataripaganti; }
            set
            {
                listadestinataripaganti = value;
                this.OnPropertyChanged("ListaDestinatariPaganti");
            }
        }

        public ObservableCollection<Destinatari> ListaPackage
        {
            get { return listapackage; }
            set
            {
                listapackage = value;
                this.OnPropertyChanged("ListaPackage");
            }
        }

        /// <summary>
        /// The items are plain room strings, not Destinatari objects, unlike the other destination
        /// lists.
        /// </summary>
        public ObservableCollection<string> ListaCamerePartenza
        {
            get => listacamerepartenza;
            set
            {
                listacamerepartenza = value;
                this.OnPropertyChanged(nameof(ListaCamerePartenza));
            }
        }

        /// <summary>
        /// A free string filter; it is not tied to an item of ListaCamerePartenza.
        /// </summary>
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                this.OnPropertyChanged("CameraFiltro");
            }
        }

        public ObservableCollection<Destinatari> ListaOspiti
        {
            get { return listaospiti; }
            set
            {
                listaospiti = value;
                this.OnPropertyChanged("ListaOspiti");
            }
        }

        public Destinatari OspiteFiltro
        {
            get { return ospitefiltro; }
            set
            {
                ospitefiltro = value;
                this.OnPropertyChanged("OspiteFiltro");
            }
        }

        public ObservableCollection<Prenotazioni> ListaPrenotazioni
        {
            get { return listaprenotazioni; }
            set
            {
                listaprenotazioni = value;
                this.OnPropertyChanged("ListaPrenotazioni");
            }
        }

        public Prenotazioni PrenotazioneFiltro
        {
            get { return prenotazionefiltro; }
            set
            {
                prenotazionefiltro = value;
                this.OnPropertyChanged("PrenotazioneFiltro");
            }
        }

        public ObservableCollection<Destinatari> ListaDestinatariConto
        {
            get { return listadestinatariconto; }
            set
            {
                listadestinatariconto = value;
                this.OnPropertyChanged("ListaDestinatariConto");
            }
        }

        public ObservableCollection<Cassa> ListaCassa
        {
            get { return listacassa; }
            set
            {
                listacassa = value;
                this.OnPropertyChanged("ListaCassa");
            }
        }

        /// <summary>
        /// Replacing the cash document only stores it and notifies. It does not rerun the deposit
        /// allocation, so amounts follow the swRestituzioneCredito rules only after that flag is
        /// assigned again.
        /// </summary>
        public Cassa CassaCorrente
        {
            get { return cassacorrente; }
            set
            {
                cassacorrente = value;
                this.OnPropertyChanged("CassaCorrente");
            }
        }

        public ObservableCollection<ContiHotel> ListaConti
        {
            get { return listaconti; }
            set
            {
                listaconti = value;
                this.OnPropertyChanged("ListaConti");
            }
        }

        public bool swEscludiPerconto
        {
            get { return swescludiperconto; }
            set
            {
                swescludiperconto = value;
                this.OnPropertyChanged("swEscludiPerconto");
            }
        }

        public bool swStampaReparto
        {
            get { return swstampareparto; }
            set
            {
                swstampareparto = value;
                this.OnPropertyChanged("swStampaReparto");
            }
        }

        /// <summary>
        /// TipoIncassoContanti, TipoIncassoSplitPayment and TipoIncassoBonusVacanza are separate
        /// fields; they are not looked up from ListaTipiIncasso when that list changes.
        /// </summary>
        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get { return listatipiincasso; }
            set
            {
                listatipiincasso = value;
                this.OnPropertyChanged("ListaTipiIncasso");
            }
        }

        public Tipiincassi TipoIncassoContanti
        {
            get { return tipoincassocontanti; }
            set
            {
                tipoincassocontanti = value;
                this.OnPropertyChanged("TipoIncassoContanti");
            }
        }

        public Tipiincassi TipoIncassoSplitPayment
        {
            get { return tipoincassosplitpayment; }
            set
            {
                tipoincassosplitpayment = value;
                this.OnPropertyChanged("TipoIncassoSplitPayment");
            }
        }

        public Tipiincassi TipoIncassoBonusVacanza
        {
            get { return tipoincassobonusvacanza; }
            set
            {
                tipoincassobonusvacanza = value;
                this.OnPropertyChanged("TipoIncassoBonusVacanza");
            }
        }

        public bool swAbilitaIncasso
        {
            get { return swabilitaincasso; }
            set
            {
                swabilitaincasso = value;
                this.OnPropertyChanged("swAbilitaIncasso");
            }
        }

        public Cassaincassi CassaIncassiCorrente
        {
            get { return cassaincassicorrente; }
            set
            {
                cassaincassicorrente = value;
                this.OnPropertyChanged("CassaIncassiCorrente");
            }
        }

        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set
            {
                listaclifor = value;
                this.OnPropertyChanged("ListaClifor");
            }
        }

        public bool swAbilitaSospeso
        {
            get { return swabilitasospeso; }
            set
            {
                swabilitasospeso = value;
                this.OnPropertyChanged("swAbilitaSospeso");
            }
        }

        public Partite SospesoCorrente
        {
            get { return sospesocorrente; }
            set
            {
                sospesocorrente = value;
                this.OnPropertyChanged("SospesoCorrente");
            }
        }

        public bool swAbilitaAcconto
        {
            get { return swabilitaacconto; }
            set
            {
                swabilitaacconto = value;
                this.OnPropertyChanged("swAbilitaAcconto");
            }
        }

        /// <summary>
        /// Of the same type as the items in CassaCorrente.ListaAcconti handled by
        /// swRestituzioneCredito, but setting it neither adds to nor changes that list.
        /// </summary>
        public Cassaacconti AccontoCorrente
        {
            get { return accontocorrente; }
            set
            {
                accontocorrente = value;
                this.OnPropertyChanged("AccontoCorrente");
            }
        }

        public bool swAbilitaParcheggio
        {
            get { return swabilitaparcheggio; }
            set
            {
                swabilitaparcheggio = value;
                this.OnPropertyChanged("swAbilitaParcheggio");
            }
        }

        public bool swAbilitaProssimo
        {
            get { return swabilitaprossimo; }
            set
            {
                swabilitaprossimo = value;
                this.OnPropertyChanged("swAbilitaProssimo");
            }
        }

        public ObservableCollection<Codiciiva> ListaCodiciIva
        {
            get { return listacodiciiva; }
            set
            {
                listacodiciiva = value;
                this.OnPropertyChanged("ListaCodiciIva");
            }
        }

        public Addebiti AddebitoCorrente
        {
            get { return addebitocorrente; }
            set
            {
                addebitocorrente = value;
                this.OnPropertyChanged("AddebitoCorrente");
            }
        }

        public Reparti RepartoPrecedente
        {
            get { return repartoprecedente; }
            set
            {
                repartoprecedente = value;
                this.OnPropertyChanged("RepartoPrecedente");
            }
        }

        public Servizi ServizioPrecedente
        {
            get { return servizioprecedente; }
            set
            {
                servizioprecedente = value;
                this.OnPropertyChanged("ServizioPrecedente");
            }
        }

        public WPFContoAddebito WPFAddebito
        {
            get { return wpfaddebito; }
            set
            {
                wpfaddebito = value;
                this.OnPropertyChanged("WPFAddebito");
            }
        }

        public ObservableCollection<Reparti> ListaRepartiAddebito
        {
            get { return listarepartiaddebito; }
            set
            {
                listarepartiaddebito = value;
                this.OnPropertyChanged("ListaRepartiAddebito");
            }
        }

        /// <summary>
        /// A byte, so only values from 0 to 255 fit.
        /// </summary>
        public byte ContoDestinazione
        {
            get { return contodestinazione; }
            set
            {
                contodestinazione = value;
                this.OnPropertyChanged("ContoDestinazione");
            }
        }

        public bool swNoDefinitivo
        {
            get { return swnodefinitivo; }
            set
            {
                swnodefinitivo = value;
                this.OnPropertyChanged("swNoDefinitivo");
            }
        }

        public Parametritassasoggiorno ParametriTassaSoggiorno
        {
            get { return parametritassasoggiorno; }
            set
            {
                parametritassasoggiorno = value;
                this.OnPropertyChanged("ParametriTassaSoggiorno");
            }
        }

        public WPFComponentePagante WPFPagante
        {
            get { return wpfpagante; }
            set
            {
                wpfpagante = value;
                this.OnPropertyChanged("WPFPagante");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagraficaTutte
        {
            get { return listaanagraficatutte; }
            set
            {
                listaanagraficatutte = value;
                this.OnPropertyChanged("ListaAnagraficaTutte");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set
            {
                listaanagrafica = value;
                this.OnPropertyChanged("ListaAnagrafica");
            }
        }

        public bool swCaricamentoTerminato
        {
            get { return swcaricamentoterminato; }
            set
            {
                swcaricamentoterminato = value;
                this.OnPropertyChanged("swCaricamentoTerminato");
            }
        }

        public bool swContoDaParcheggio
        {
            get { return swcontodaparcheggio; }
            set
            {
                swcontodaparcheggio = value;
                this.OnPropertyChanged("swContoDaParcheggio");
            }
        }

        public ObservableCollection<CamereCasa> ListaCamereCasa
        {
            get { return listacamerecasa; }
            set
            {
                listacamerecasa = value;
                this.OnPropertyChanged("ListaCamereCasa");
            }
        }

        public string PackageNumberFiltro
        {
            get { return packagenumberfiltro; }
            set
            {
                packagenumberfiltro = value;
                this.OnPropertyChanged("PackageNumberFiltro");
            }
        }

        public string Avvisi
        {
            get { return avvisi; }
            set
            {
                avvisi = value;
                this.OnPropertyChanged("Avvisi");
            }
        }

        public ObservableCollection<CarteAddebito> ElencoCarte
        {
            get { return elencocarte; }
            set
            {
                elencocarte = value;
                this.OnPropertyChanged("ElencoCarte");
            }
        }

        public CarteAddebito SelezioneCarta
        {
            get { return selezionecarta; }
            set
            {
                selezionecarta = value;
                this.OnPropertyChanged("SelezioneCarta");
            }
        }

        public string TestoElencoCarte
        {
            get { return testoelencocarte; }
            set
            {
                testoelencocarte = value;
                this.OnPropertyChanged("TestoElencoCarte");
            }
        }

        public Destinatari DestinatarioIntestazione
        {
            get { return destinatariointestazione; }
            set
            {
                destinatariointestazione = value;
                this.OnPropertyChanged("DestinatarioIntestazione");
            }
        }

        public ObservableCollection<OspitiParcheggio> ListaParcheggio
        {
            get { return listaparcheggio; }
            set
            {
                listaparcheggio = value;
                this.OnPropertyChanged("ListaParcheggio");
            }
        }

        public bool swBloccaAddebiti
        {
            get { return swbloccaaddebiti; }
            set
            {
                swbloccaaddebiti = value;
                this.OnPropertyChanged("swBloccaAddebiti");
            }
        }

        public ObservableCollection<Addebiti> ListaAddebitiDivisione
        {
            get { return listaaddebitidivisione; }
            set
            {
                listaaddebitidivisione = value;
                this.OnPropertyChanged("ListaAddebitiDivisione");
            }
        }

        public Cassadettaglio CassaDettaglioCorrente
        {
            get { return cassadettagliocorrente; }
            set
            {
                cassadettagliocorrente = value;
                this.OnPropertyChanged("CassaDettaglioCorrente");
            }
        }

        public bool swAbilitaDettaglio
        {
            get { return swabilitadettaglio; }
            set
            {
                swabilitadettaglio = value;
                this.OnPropertyChanged("swAbilitaDettaglio");
            }
        }

        public bool swAbilitaModifica
        {
            get { return swabilitamodifica; }
            set
            {
                swabilitamodifica = value;
                this.OnPropertyChanged("swAbilitaModifica");
            }
        }

        /// <summary>
        /// An int with no range check, so any value is stored as given.
        /// </summary>
        public int ContoAttivo
        {
            get { return contoattivo; }
            set
            {
                contoattivo = value;
                this.OnPropertyChanged("ContoAttivo");
            }
        }

        /// <summary>
        /// The two document totals, like the tourist-tax amounts below, are nullable and are stored
        /// as given. Setting them does not update DifferenzaConti, which has to be assigned on its
        /// own.
        /// </summary>
        public decimal? TotaleDocumento1
        {
            get { return totaledocumento1; }
            set
            {
                totaledocumento1 = value;
                this.OnPropertyChanged("TotaleDocumento1");
            }
        }

        public decimal? TotaleDocumento2
        {
            get { return totaledocumento2; }
            set
            {
                totaledocumento2 = value;
                this.OnPropertyChanged("TotaleDocumento2");
            }
        }

        public decimal? ImportoTaxSogg1
        {
            get { return importotaxsogg1; }
            set
            {
                importotaxsogg1 = value;
                this.OnPropertyChanged("ImportoTaxSogg1");
            }
        }

        public decimal? ImportoTaxSogg2
        {
            get { return importotaxsogg2; }
            set
            {
                importotaxsogg2 = value;
                this.OnPropertyChanged("ImportoTaxSogg2");
            }
        }

        /// <summary>
        /// This is the difference between the two split bills. Setting it also picks the display
        /// colour and raises notifications for both properties, so the view updates the amount and
        /// bridator colour together.
        /// </summary>
        public decimal? DifferenzaConti
        {
            get { return differenzaconti; }
            set
            {
                differenzaconti = value;
                // A lifted comparison with null is false, so a null difference shows black, as
                // does zero. Only a strictly negative value, for example -0.01, turns it red.
                if (differenzaconti < 0) ColoreDifferenzaConti = Brushes.Red;
                else ColoreDifferenzaConti = Brushes.Black;
                // The brush is assigned before both notifications are raised, so a view refreshing
                // on the first event can already read the new colour.
                this.OnPropertyChanged("DifferenzaConti");
                this.OnPropertyChanged("ColoreDifferenzaConti");
            }
        }

        /// <summary>
        /// The items are of the same type as CassaDettaglioCorrente, but selecting a line here does
        /// not set that property.
        /// </summary>
        public ObservableCollection<Cassadettaglio> ListaConto1
        {
            get { return listaconto1; }
            set
            {
                listaconto1 = value;
                this.OnPropertyChanged("ListaConto1");
            }
        }

        /// <summary>
        /// The command properties have private setters, so only this class can assign them; a view
        /// binding to one before it is assigned gets null.
        /// </summary>
        public DelegateCommand ConfermaCommand { get; private set; }
        public DelegateCommand ParcheggioCommand { get; private set; }

        /// <summary>
        /// Like the other commands, it raises no PropertyChanged when assigned, so it must be set
        /// before the view binds to it.
        /// </summary>
        public DelegateCommand StampaTuttiCommand { get; private set; }

        /// <summary>
        /// This is a plain auto-property with no change notification, so bindings to it do not
        /// refresh when it is reassigned. Bridator items are nullable ids.
        /// </summary>
        public List<int?> ListaPrenotazioniCalcolo { get; set; }

    }
}
