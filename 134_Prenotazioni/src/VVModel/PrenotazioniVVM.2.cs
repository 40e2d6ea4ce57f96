/*
 * Holds the state that the booking screens bind to: lookup lists for rates, room types, rooms,
 * statuses, notes, departments, payments, penalties, cancellation policies and quotes, plus the
 * current selections, switches, visibility flags and filter texts. Almost every property stores
 * its value in a matching lowercase field and then calls OnPropertyChanged with its own name.
 * Bound controls therefore refresh on every assignment, even when the new value equals the old
 * one. Replacing a whole collection raises PropertyChanged, while adding to or removing from an
 * existing ObservableCollection is reported by the collection itself. A few properties do more:
 * the guest-name and room filters reinstall a shared predicate on ListaPresentiView,
 * FiltroDettaglio calls FiltraRooming, and txtNonRegistrato computes its text from ItemCorrente.
 */
using Libreria.GestioneTabelle;
using Prenotazioni.Model;
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Media.Imaging;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {
        #region Proprietà
        //Proprietà Liste
        public ObservableCollection<Model.Ctrhotel> ListaListini
        {
            get { return listalistini; }
            set
            {
                // Every setter here uses the same order: store the field, then notify. A handler
                // that reads the property while handling PropertyChanged therefore already sees
                // the new value. The string passed to OnPropertyChanged must match the property
                // name exactly. A misspelled name compiles without error but leaves bindings on
                // that property stale.
                listalistini = value;
                OnPropertyChanged("ListaListini");
            }
        }

        public ObservableCollection<Model.Ctrhotel> ListaListiniPortali
        {
            // This list has its own field, separate from ListaListini, even though both hold
            // Model.Ctrhotel items. Assigning one list never changes the other, so code that
            // reloads both must set each one.
            get { return listalistiniportali; }
            set
            {
                listalistiniportali = value;
                OnPropertyChanged("ListaListiniPortali");
            }
        }

        public ObservableCollection<Tabelle> ListaColori
        {
            get { return listacolori; }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        public ObservableCollection<Tabelle> ListaStato
        {
            // ListaStato and ListaStatoCompleta are independent properties with separate fields.
            // Nothing here derives one from the other, so narrowing or reloading one leaves the
            // other exactly as it was.
            get { return listastato; }
            set
            {
                listastato = value;
                OnPropertyChanged("ListaStato");
            }
        }

        public ObservableCollection<Tabelle> ListaStatoCompleta
        {
            get { return listastatocompleta; }
            set
            {
                listastatocompleta = value;
                OnPropertyChanged("ListaStatoCompleta");
            }
        }

        public ObservableCollection<Annotazioni> ListaNotePrenotazione
        {
            // The five note lists and ListaPreparazioneCamere all hold Annotazioni items but live
            // in separate fields. The item type alone does not show which list an entry belongs
            // to, so each list has to be assigned on its own.
            get { return listanoteprenotazione; }
            set
            {
                listanoteprenotazione = value;
                OnPropertyChanged("ListaNotePrenotazione");
            }
        }

        public ObservableCollection<Annotazioni> ListaNoteConto
        {
            get { return listanoteconto; }
            set
            {
                listanoteconto = value;
                OnPropertyChanged("ListaNoteConto");
            }
        }

        public ObservableCollection<Annotazioni> ListaNoteRistorante
        {
            get { return listanoteristorante; }
            set
            {
                listanoteristorante = value;
                OnPropertyChanged("ListaNoteRistorante");
            }
        }

        public ObservableCollection<Annotazioni> ListaNoteGovernante
        {
            get { return listanotegovernante; }
            set
            {
                listanotegovernante = value;
                OnPropertyChanged("ListaNoteGovernante");
            }
        }

        public ObservableCollection<Annotazioni> ListaNoteAttivita
        {
            get { return listanoteattivita; }
            set
            {
                listanoteattivita = value;
                OnPropertyChanged("ListaNoteAttivita");
            }
        }

        public ObservableCollection<Annotazioni> ListaPreparazioneCamere
        {
            get { return listapreparazionecamere; }
            set
            {
                listapreparazionecamere = value;
                OnPropertyChanged("ListaPreparazioneCamere");
            }
        }

        public ObservableCollection<Housekeepingtipicambio> ListaTipiCambio
        {
            // Replacing this list raises only its own notification. Edits to individual
            // Housekeepingtipicambio items reach the view only if that class raises its own change
            // events.
            get { return listatipicambio; }
            set
            {
                listatipicambio = value;
                OnPropertyChanged("ListaTipiCambio");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiPasto
        {
            get { return listatipipasto; }
            set
            {
                listatipipasto = value;
                OnPropertyChanged("ListaTipiPasto");
            }
        }

        public ObservableCollection<Tipologierisorse> ListaTipologieVendita
        {
            // ListaTipologieVendita and ListaTipologieCamere share the Tipologierisorse item type
            // but are stored separately. Setting one does not filter or refresh the other.
            get { return listatipologievendita; }
            set
            {
                listatipologievendita = value;
                OnPropertyChanged("ListaTipologieVendita");
            }
        }

        public ObservableCollection<Tipologierisorse> ListaTipologieCamere
        {
            get { return listatipologiecamere; }
            set
            {
                listatipologiecamere = value;
                OnPropertyChanged("ListaTipologieCamere");
            }
        }

        public ObservableCollection<Model.Risorse> ListaCamere
        {
            // ListaCamere and ListaRisorse both hold Model.Risorse items in separate fields.
            // Assigning either one leaves the other and RisorsaFiltro unchanged.
            get { return listacamere; }
            set
            {
                listacamere = value;
                OnPropertyChanged("ListaCamere");
            }
        }

        public ObservableCollection<Model.Risorse> ListaRisorse
        {
            get { return listarisorse; }
            set
            {
                listarisorse = value;
                OnPropertyChanged("ListaRisorse");
            }
        }

        public Model.Risorse RisorsaFiltro
        {
            // A single Model.Risorse of the same type as the items in ListaCamere and
            // ListaRisorse. Nothing here checks that it belongs to either list, and it may be
            // null.
            get { return risorsafiltro; }
            set
            {
                risorsafiltro = value;
                OnPropertyChanged("RisorsaFiltro");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaAssegnazione
        {
            get { return listaassegnazione; }
            set
            {
                listaassegnazione = value;
                OnPropertyChanged("ListaAssegnazione");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaComuni
        {
            // ListaComuni, ListaComuniNascita and ListaNazioni all use the
            // GestioneAnagrafica.Model.Comuni item type. They differ only in which property holds
            // the entries, so a caller must choose the right property rather than rely on the
            // type.
            get { return listacomuni; }
            set
            {
                listacomuni = value;
                OnPropertyChanged("ListaComuni");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaComuniNascita
        {
            get { return listacomuninascita; }
            set
            {
                listacomuninascita = value;
                OnPropertyChanged("ListaComuniNascita");
            }
        }

        public ObservableCollection<GestioneAnagrafica.Model.Comuni> ListaNazioni
        {
            get { return listanazioni; }
            set
            {
                listanazioni = value;
                OnPropertyChanged("ListaNazioni");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaCamereArrivo
        {
            get { return listacamerearrivo; }
            set
            {
                listacamerearrivo = value;
                OnPropertyChanged("ListaCamereArrivo");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaCamereAssegnazione
        {
            // ListaCamereAssegnazione and ListaCamereAssegnazioneCompleta are independent.
            // Replacing one does not rebuild or resynchronise the other.
            get { return listacamereassegnazione; }
            set
            {
                listacamereassegnazione = value;
                OnPropertyChanged("ListaCamereAssegnazione");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaCamereAssegnazioneCompleta
        {
            get { return listacamereassegnazionecompleta; }
            set
            {
                listacamereassegnazionecompleta = value;
                OnPropertyChanged("ListaCamereAssegnazioneCompleta");
            }
        }

        public Prenotazionirisorse CameraAssegnata
        {
            // A single Prenotazionirisorse selection. It is not required to appear in any of the
            // room lists above and may be null.
            get { return cameraassegnata; }
            set
            {
                cameraassegnata = value;
                OnPropertyChanged("CameraAssegnata");
            }
        }


        public ObservableCollection<Prenotazionirisorse> ListaCamereCambio
        {
            get { return listacamerecambio; }
            set
            {
                listacamerecambio = value;
                OnPropertyChanged("ListaCamereCambio");
            }
        }

        public ObservableCollection<Prenotazionirisorse> ListaCamereSpostamento
        {
            get { return listacamerespostamento; }
            set
            {
                listacamerespostamento = value;
                OnPropertyChanged("ListaCamereSpostamento");
            }
        }

        public bool swCambioTutti
        {
            // A plain switch that only stores the value and notifies. Nothing in this setter acts
            // on the room lists when it changes.
            get { return swcambiotutti; }
            set
            {
                swcambiotutti = value;
                OnPropertyChanged("swCambioTutti");
            }
        }

        public Visibility ComponenteCancellabile
        {
            // Being a Visibility rather than a bool lets XAML bind it directly to an element's
            // Visibility without a converter. Collapsed removes the element from layout, while
            // Hidden keeps its space.
            get { return componentecancellabile; }
            set
            {
                componentecancellabile = value;
                OnPropertyChanged("ComponenteCancellabile");
            }
        }

        /// <summary>
        /// An auto-property that raises no notification. A binding reads it once, so a later
        /// reassignment reaches the view only if that binding is refreshed some other way.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        public ObservableCollection<Servizi> ListaServizi
        {
            // ListaServizi and ListaArrangiamenti both hold Servizi items in separate fields.
            // Reloading one leaves the other unchanged.
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        public ObservableCollection<Servizi> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set
            {
                listaarrangiamenti = value;
                OnPropertyChanged("ListaArrangiamenti");
            }
        }

        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        public ObservableCollection<Reparti> ListaRepartiCompleta
        {
            // ListaReparti and ListaRepartiCompleta are stored separately. Nothing here keeps one
            // as a subset of the other.
            get { return listareparticompleta; }
            set
            {
                listareparticompleta = value;
                OnPropertyChanged("ListaRepartiCompleta");
            }
        }

        public ObservableCollection<Scontisupplementi> ListaSconti
        {
            get { return listasconti; }
            set
            {
                listasconti = value;
                OnPropertyChanged("ListaSconti");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiAddebito
        {
            // Several lookup lists below share the generic Tabelle item type. Their meaning comes
            // only from the property that holds them, so entries should not be moved between them.
            get { return listatipiaddebito; }
            set
            {
                listatipiaddebito = value;
                OnPropertyChanged("ListaTipiAddebito");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiAddebitoSconti
        {
            get { return listatipiaddebitosconti; }
            set
            {
                listatipiaddebitosconti = value;
                OnPropertyChanged("ListaTipiAddebitoSconti");
            }
        }

        public ObservableCollection<Tabelle> ListaAddebito
        {
            get { return listaaddebito; }
            set
            {
                listaaddebito = value;
                OnPropertyChanged("ListaAddebito");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiAcconto
        {
            get { return listatipiacconto; }
            set
            {
                listatipiacconto = value;
                OnPropertyChanged("ListaTipiAcconto");
            }
        }


        public ObservableCollection<Tabelle> ListaTipiDocumentoConto
        {
            get { return listatipidocumentoconto; }
            set
            {
                listatipidocumentoconto = value;
                OnPropertyChanged("ListaTipiDocumentoConto");
            }
        }

        public ObservableCollection<Tipiincassi> ListaTipiIncasso
        {
            get { return listatipiincasso; }
            set
            {
                listatipiincasso = value;
                OnPropertyChanged("ListaTipiIncasso");
            }
        }

        public ObservableCollection<Tipiincassi> ListaTipiIncassoNull
        {
            // ListaTipiIncasso and ListaTipiIncassoNull have separate fields and the same
            // Tipiincassi item type. Setting one does not affect the other.
            get { return listatipiincassonull; }
            set
            {
                listatipiincassonull = value;
                OnPropertyChanged("ListaTipiIncassoNull");
            }
        }

        public Prenotazioniacconti AccontoCorrente
        {
            // Replacing AccontoCorrente notifies only this property. Changes made to fields inside
            // the same Prenotazioniacconti instance reach the view only if that class raises its
            // own notifications.
            get { return accontocorrente; }
            set
            {
                accontocorrente = value;
                OnPropertyChanged("AccontoCorrente");
            }
        }

        /// <summary>
        /// The acconti totals are decimal and start at 0 until assigned. Each total is set on bridator
        /// own and is not recomputed from ListaDettaglioAcconti here.
        /// </summary>
        public decimal TotaleAccontiRF
        {
            // Decimal keeps money sums exact: adding 0.10 ten times gives exactly 1.00, which
            // double would not. The five totals RF, FT, CP, ID and DC have separate fields, and no
            // combined total is kept here.
            get { return totaleaccontirf; }
            set
            {
                totaleaccontirf = value;
                OnPropertyChanged("TotaleAccontiRF");
            }
        }

        public decimal TotaleAccontiFT
        {
            get { return totaleaccontift; }
            set
            {
                totaleaccontift = value;
                OnPropertyChanged("TotaleAccontiFT");
            }
        }


        public decimal TotaleAccontiCP
        {
            get { return totaleacconticp; }
            set
            {
                totaleacconticp = value;
                OnPropertyChanged("TotaleAccontiCP");
            }
        }


        public decimal TotaleAccontiID
        {
            get { return totaleaccontiid; }
            set
            {
                totaleaccontiid = value;
                OnPropertyChanged("TotaleAccontiID");
            }
        }

        public decimal TotaleAccontiDC
        {
            get { return totaleaccontidc; }
            set
            {
                totaleaccontidc = value;
                OnPropertyChanged("TotaleAccontiDC");
            }
        }

        public Penale PenaleCorrente
        {
            // Replacing PenaleCorrente raises only this notification and does not change
            // swPenaleAbilitata or VisibilitaCaparraPenale. Those must be set separately when the
            // penalty changes.
            get { return penalecorrente; }
            set
            {
                penalecorrente = value;
                OnPropertyChanged("PenaleCorrente");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiPenali
        {
            get { return listatipipenali; }
            set
            {
                listatipipenali = value;
                OnPropertyChanged("ListaTipiPenali");
            }
        }

        public Prenotazioniattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public bool swPenaleAbilitata
        {
            // swPenaleAbilitata and VisibilitaCaparraPenale are independent. Turning the switch
            // off does not hide anything by itself; the visibility has to be assigned too.
            get { return swpenaleabilitata; }
            set
            {
                swpenaleabilitata = value;
                OnPropertyChanged("swPenaleAbilitata");
            }
        }

        public Visibility VisibilitaCaparraPenale
        {
            get { return visibilitacaparrapenale; }
            set
            {
                visibilitacaparrapenale = value;
                OnPropertyChanged("VisibilitaCaparraPenale");
            }
        }

        public bool swAttivitaAbilitata
        {
            // swAttivitaAbilitata is separate from AttivitaCorrente. Replacing the current
            // activity leaves this switch as it was.
            get { return swattivitaabilitata; }
            set
            {
                swattivitaabilitata = value;
                OnPropertyChanged("swAttivitaAbilitata");
            }
        }

        public ObservableRepartiList LRepartiGestioneCombo
        {
            // Holds the ObservableRepartiList instance itself. Replacing it notifies bindings,
            // while changes inside the list depend on that type's own notifications.
            get { return lrepartigestionecombo; }
            set
            {
                lrepartigestionecombo = value;
                OnPropertyChanged("LRepartiGestioneCombo");
            }
        }

        public ObservableCollection<Tabelle> ListaDefinizioniStandard
        {
            get { return listadefinizionistandard; }
            set
            {
                listadefinizionistandard = value;
                OnPropertyChanged("ListaDefinizioniStandard");
            }
        }

        public Visibility VisibilitaCondizioni
        {
            // VisibilitaCondizioni and VisibilitaPacchetti are independent Visibility values.
            // Showing one area does not hide the other.
            get { return visibilitacondizioni; }
            set
            {
                visibilitacondizioni = value;
                OnPropertyChanged("VisibilitaCondizioni");
            }
        }

        public Visibility VisibilitaPacchetti
        {
            get { return visibilitapacchetti; }
            set
            {
                visibilitapacchetti = value;
                OnPropertyChanged("VisibilitaPacchetti");
            }
        }


        public ObservableCollection<Struttureesenzionitassa> ListaEsenzioni
        {
            get { return listaesenzioni; }
            set
            {
                listaesenzioni = value;
                OnPropertyChanged("ListaEsenzioni");
            }
        }

        public ObservableCollection<Strutturericettive> ListaStruttureRicettive
        {
            // ListaStruttureRicettive and ListaStruttureRicettiveFiltro are stored separately.
            // Assigning one never refills or filters the other.
            get { return listastrutturericettive; }
            set
            {
                listastrutturericettive = value;
                OnPropertyChanged("ListaStruttureRicettive");
            }
        }


        public ObservableCollection<Strutturericettive> ListaStruttureRicettiveFiltro
        {
            get { return listastrutturericettivefiltro; }
            set
            {
                listastrutturericettivefiltro = value;
                OnPropertyChanged("ListaStruttureRicettiveFiltro");
            }
        }

        /// <summary>
        /// An auto-property holding a UCPrenotazioniDatiAnagrafici instance without notification.
        /// This view model keeps a direct reference to that control for as long as the property is
        /// set.
        /// </summary>
        public UCPrenotazioniDatiAnagrafici ucana { get; set; }

        public ObservableCollection<Presenti> ListaPresenti
        {
            // Replacing ListaPresenti raises only its own notification. It does not touch
            // ListaPresentiView or reinstall the name and room filter defined below.
            get { return listapresenti; }
            set
            {
                listapresenti = value;
                OnPropertyChanged("ListaPresenti");
            }
        }


        public string NomeFiltro
        {
            get { return nomefiltro; }
            set
            {
                // The field is written before the predicate is installed, so
                // ListaPresentiViewFiltro reads the new text when the view evaluates its items.
                // Reassigning Filter, even to the same method, prompts a collection view to run
                // the predicate again over every item.
                nomefiltro = value;
                ListaPresentiView.Filter = ListaPresentiViewFiltro;
                OnPropertyChanged("NomeFiltro");
            }
        }

        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                // This follows the same order as NomeFiltro. Both setters install the one shared
                // predicate, so the name and room filters always apply together and neither
                // replaces the other.
                camerafiltro = value;
                ListaPresentiView.Filter = ListaPresentiViewFiltro;
                OnPropertyChanged("CameraFiltro");
            }
        }

        /// <summary>
        /// Predicate for ListaPresentiView. An item stays visible only if it passes both the name
        /// test and the room test, and an empty filter text switches its test off.
        /// </summary>
        private bool ListaPresentiViewFiltro(Object item)
        {
            // The direct cast throws InvalidCastException for any non-null item that is not a
            // Presenti, so the view must contain only Presenti objects.
            Presenti p = (Presenti)item;
            // A null entry is always hidden, whatever the filters contain.
            if (p == null)
                return false;
            // The name test is a case-insensitive substring match: NomeFiltro "ros" keeps "Rossi
            // Mario" and hides "Bianchi". A guest whose NomeOspite is null or empty skips this
            // test and stays visible.
            if (!string.IsNullOrEmpty(NomeFiltro) && !string.IsNullOrEmpty(p.NomeOspite))
                if (!p.NomeOspite.ToLower().Contains(NomeFiltro.ToLower()))
                    return false;
            // The room test is whole-value equality that ignores case, not a substring match:
            // CameraFiltro "12" keeps room "12" but hides "120" and "112". p.Camera is read
            // without a null check, so items need a room value whenever this filter has text.
            if (!string.IsNullOrEmpty(CameraFiltro))
                if (p.Camera.ToLower() != CameraFiltro.ToLower())
                    return false;
            // Reached only when no active test rejected the item, which includes the case where
            // both filter texts are empty.
            return true;
        }

        public Visibility VisibilitaCancellazioneAddebito
        {
            get { return visibilitacancellazioneaddebito; }
            set
            {
                visibilitacancellazioneaddebito = value;
                OnPropertyChanged("VisibilitaCancellazioneAddebito");
            }
        }

        public int AssegnazioneQuantita
        {
            // The four Assegnazione counters are plain ints with no range or consistency checks.
            // Nothing here keeps the assigned counts at or below the totals; for example,
            // AssegnazioneQuantita 2 with AssegnazioneQuantitaAssegnata 3 is accepted.
            get { return assegnazionequantita; }
            set
            {
                assegnazionequantita = value;
                OnPropertyChanged("AssegnazioneQuantita");
            }
        }

        public int AssegnazioneQuantitaAssegnata
        {
            get { return assegnazionequantitaassegnata; }
            set
            {
                assegnazionequantitaassegnata = value;
                OnPropertyChanged("AssegnazioneQuantitaAssegnata");
            }
        }


        public int AssegnazioneOspiti
        {
            get { return assegnazioneospiti; }
            set
            {
                assegnazioneospiti = value;
                OnPropertyChanged("AssegnazioneOspiti");
            }
        }

        public int AssegnazioneOspitiAssegnati
        {
            get { return assegnazioneospitiassegnati; }
            set
            {
                assegnazioneospitiassegnati = value;
                OnPropertyChanged("AssegnazioneOspitiAssegnati");
            }
        }

        public bool swAssegnazioneTutte
        {
            // A plain switch that only stores and notifies. Changing it does not reload the
            // assignment lists.
            get { return swassegnazionetutte; }
            set
            {
                swassegnazionetutte = value;
                OnPropertyChanged("swAssegnazioneTutte");
            }
        }


        public ObservableCollection<Prenotazionicomponenti> ListaRooming
        {
            // ListaRooming and ListaRoomingCompleta are independent properties. Replacing one
            // leaves the other untouched, so any filtering between them has to be done by the
            // caller.
            get { return listarooming; }
            set
            {
                listarooming = value;
                OnPropertyChanged("ListaRooming");
            }
        }

        public ObservableCollection<Prenotazionicomponenti> ListaRoomingCompleta
        {
            get { return listaroomingcompleta; }
            set
            {
                listaroomingcompleta = value;
                OnPropertyChanged("ListaRoomingCompleta");
            }
        }

        public string TooltipListino
        {
            get { return tooltiplistino; }
            set
            {
                tooltiplistino = value;
                OnPropertyChanged("TooltipListino");
            }
        }

        /// <summary>
        /// The type is written as Model.Prenotazioni because the plain name Prenotazioni would
        /// resolve to the enclosing namespace inside this namespace block.
        /// </summary>
        public ObservableCollection<Model.Prenotazioni> ListaStorico
        {
            get { return listastorico; }
            set
            {
                listastorico = value;
                OnPropertyChanged("ListaStorico");
            }
        }


        public ObservableCollection<Prenotazionicomponenti> ListaComponentiCalcolo
        {
            get { return listacomponenticalcolo; }
            set
            {
                listacomponenticalcolo = value;
                OnPropertyChanged("ListaComponentiCalcolo");
            }
        }

        public ObservableCollection<Prenotazionidettaglio> ListaDettaglioSpostamenti
        {
            // ListaDettaglioSpostamenti and ListaDettaglioAcconti both hold Prenotazionidettaglio
            // items, and replacing one does not affect the other.
            get { return listadettagliospostamenti; }
            set
            {
                listadettagliospostamenti = value;
                OnPropertyChanged("ListaDettaglioSpostamenti");
            }
        }

        public ObservableCollection<Prenotazionidettaglio> ListaDettaglioAcconti
        {
            get { return listadettaglioacconti; }
            set
            {
                listadettaglioacconti = value;
                OnPropertyChanged("ListaDettaglioAcconti");
            }
        }

        public Prenotazionidettaglio FiltroDettaglio
        {
            get { return filtrodettaglio; }
            set
            {
                filtrodettaglio = value;
                OnPropertyChanged("FiltroDettaglio");
                // FiltraRooming runs after the notification and on every assignment, including
                // null and a repeated value. Listeners therefore see the new selection before
                // FiltraRooming runs.
                FiltraRooming();
            }
        }


        public bool AttivaFiltroDettaglio
        {
            get { return attivafiltrodettaglio; }
            set
            {
                // Setting AttivaFiltroDettaglio does not call FiltraRooming by itself. Only an
                // assignment to FiltroDettaglio does.
                attivafiltrodettaglio = value;
                OnPropertyChanged("AttivaFiltroDettaglio");
            }
        }

        public bool swFocusAddebiti
        {
            get { return swfocusaddebiti; }
            set
            {
                swfocusaddebiti = value;
                OnPropertyChanged("swFocusAddebiti");
            }
        }

        public bool swCamereDaAssegnare
        {
            get { return swcameredaassegnare; }
            set
            {
                swcameredaassegnare = value;
                OnPropertyChanged("swCamereDaAssegnare");
            }
        }

        public string VoucherFiltro
        {
            get { return voucherfiltro; }
            set
            {
                // Unlike NomeFiltro and CameraFiltro, the VoucherFiltro and PackageFiltro setters
                // only notify. Changing the text starts no filtering here.
                voucherfiltro = value;
                OnPropertyChanged("VoucherFiltro");
            }
        }

        public string PackageFiltro
        {
            get { return packagefiltro; }
            set
            {
                packagefiltro = value;
                OnPropertyChanged("PackageFiltro");
            }
        }

        public bool swUCPrenotazioniAssegnazioneManuale
        {
            get { return swucprenotazioniassegnazionemanuale; }
            set
            {
                swucprenotazioniassegnazionemanuale = value;
                OnPropertyChanged("swUCPrenotazioniAssegnazioneManuale");
            }
        }


        public bool AbilitaDettaglioSx
        {
            get { return abilitadettagliosx; }
            set
            {
                // AbilitaDettaglioSx and AbilitaDettaglioDx are bools, while AbilitaDettaglioAAD
                // is a Visibility despite the similar name. Bindings to it must therefore target a
                // Visibility property.
                abilitadettagliosx = value;
                OnPropertyChanged("AbilitaDettaglioSx");
            }
        }

        public bool AbilitaDettaglioDx
        {
            get { return abilitadettagliodx; }
            set
            {
                abilitadettagliodx = value;
                OnPropertyChanged("AbilitaDettaglioDx");
            }
        }

        public Visibility AbilitaDettaglioAAD
        {
            get { return abilitadettaglioaad; }
            set
            {
                abilitadettaglioaad = value;
                OnPropertyChanged("AbilitaDettaglioAAD");
            }
        }

        public string txtNonRegistrato
        {
            get
            {
                // The getter ignores the stored field and derives its text from ItemCorrente.swNR:
                // "*" when that flag is true, and an empty string otherwise. ItemCorrente must be
                // non-null whenever a binding reads this property.
                if (ItemCorrente.swNR == true)
                    return "*";
                else
                    return "";
            }
            set
            {
                // The value passed in is not what the getter returns. The setter's visible role is
                // raising the notification, so bindings query the getter again after
                // ItemCorrente.swNR changes.
                txtnonregistrato = value;
                OnPropertyChanged("txtNonRegistrato");
            }
        }

        public bool swAbilitaElenco
        {
            get { return swabilitaelenco; }
            set
            {
                swabilitaelenco = value;
                OnPropertyChanged("swAbilitaElenco");
            }
        }

        public bool swSoloDateArrivo
        {
            get { return swsolodatearrivo; }
            set
            {
                // The search switches swSoloDateArrivo, swSoloScadute and swSoloGruppi only store
                // and notify. None of them starts a search by itself.
                swsolodatearrivo = value;
                OnPropertyChanged("swSoloDateArrivo");
            }
        }

        public bool swSoloScadute
        {
            get { return swsoloscadute; }
            set
            {
                swsoloscadute = value;
                OnPropertyChanged("swSoloScadute");
            }
        }

        public bool swSoloGruppi
        {
            get { return swsologruppi; }
            set
            {
                swsologruppi = value;
                OnPropertyChanged("swSoloGruppi");
            }
        }


        public BitmapImage IconaCalendario
        {
            // Holds the image object itself, so changing the icon means assigning a BitmapImage.
            // Changes made inside the same instance are not announced through this property.
            get { return iconacalendario; }
            set
            {
                iconacalendario = value;
                OnPropertyChanged("IconaCalendario");
            }
        }

        public Visibility VisilibilitaForzaturaTassaCliente
        {
            get { return visilibilitaforzaturatassacliente; }
            set
            {
                // The name keeps its existing spelling in both the property and the notification
                // string. XAML bindings must use this exact spelling, and renaming one without the
                // other would stop updates.
                visilibilitaforzaturatassacliente = value;
                OnPropertyChanged("VisilibilitaForzaturaTassaCliente");
            }
        }

        public ObservableCollection<Pacchetti> ListaPacchetti
        {
            get { return listapacchetti; }
            set
            {
                listapacchetti = value;
                OnPropertyChanged("ListaPacchetti");
            }
        }

        public Pacchetti PacchettoCorrente
        {
            // PacchettoCorrente is not checked to be an item of ListaPacchetti and may be null.
            get { return pacchettocorrente; }
            set
            {
                pacchettocorrente = value;
                OnPropertyChanged("PacchettoCorrente");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiDocumento
        {
            get { return listatipidocumento; }
            set
            {
                listatipidocumento = value;
                OnPropertyChanged("ListaTipiDocumento");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiCancellazione
        {
            get { return listatipicancellazione; }
            set
            {
                listatipicancellazione = value;
                OnPropertyChanged("ListaTipiCancellazione");
            }
        }

        public bool swOrdinamentoAlfabetico
        {
            get { return swordinamentoalfabetico; }
            set
            {
                // A plain switch with no side effect. Changing it does not re-sort any list here.
                swordinamentoalfabetico = value;
                OnPropertyChanged("swOrdinamentoAlfabetico");
            }
        }

        public Visibility VisibilitaAcconti
        {
            get { return visibilitaacconti; }
            set
            {
                visibilitaacconti = value;
                OnPropertyChanged("VisibilitaAcconti");
            }
        }

        public Visibility VisibilitaPreventivi
        {
            get { return visibilitapreventivi; }
            set
            {
                visibilitapreventivi = value;
                OnPropertyChanged("VisibilitaPreventivi");
            }
        }

        public ObservableCollection<VisualizzazioneVoli> ListaVoliArrivo
        {
            get { return listavoliarrivo; }
            set
            {
                listavoliarrivo = value;
                OnPropertyChanged("ListaVoliArrivo");
            }
        }

        public ObservableCollection<VisualizzazioneVoli> ListaVoliPartenza
        {
            get { return listavolipartenza; }
            set
            {
                listavolipartenza = value;
                OnPropertyChanged("ListaVoliPartenza");
            }
        }

        public DateTime? DataInizioCancellazioni
        {
            // Both dates are nullable and independent. Nothing here ensures
            // DataInizioCancellazioni falls on or before DataFineCancellazioni.
            get { return datainiziocancellazioni; }
            set
            {
                datainiziocancellazioni = value;
                OnPropertyChanged("DataInizioCancellazioni");
            }
        }

        public DateTime? DataFineCancellazioni
        {
            get { return datafinecancellazioni; }
            set
            {
                datafinecancellazioni = value;
                OnPropertyChanged("DataFineCancellazioni");
            }
        }

        public bool swValorizzazioneCancellazioni
        {
            get { return swvalorizzazionecancellazioni; }
            set
            {
                swvalorizzazionecancellazioni = value;
                OnPropertyChanged("swValorizzazioneCancellazioni");
            }
        }

        public LibreriaHotel.Model.Parametritassasoggiorno ParametriTassaSoggiorno
        {
            // Replacing ParametriTassaSoggiorno notifies only this property. Field changes inside
            // the same Parametritassasoggiorno instance are not announced here.
            get { return parametritassasoggiorno; }
            set
            {
                parametritassasoggiorno = value;
                OnPropertyChanged("ParametriTassaSoggiorno");
            }
        }

        public bool swPrecontoTaxSog
        {
            // The three preconto switches are independent bools. Setting one does not clear or
            // change the others.
            get { return swprecontotaxsog; }
            set
            {
                swprecontotaxsog = value;
                OnPropertyChanged("swPrecontoTaxSog");
            }
        }

        public bool swPrecontoxDettaglio
        {
            get { return swprecontoxdettaglio; }
            set
            {
                swprecontoxdettaglio = value;
                OnPropertyChanged("swPrecontoxDettaglio");
            }
        }

        public bool swPrecontoDettaglioSconti
        {
            get { return swprecontodettagliosconti; }
            set
            {
                swprecontodettagliosconti = value;
                OnPropertyChanged("swPrecontoDettaglioSconti");
            }
        }

        //Proprietà ordinamento rooming
        public string ColonnaOrdinamento { get; set; }
        /// <summary>
        /// ColonnaOrdinamento and TipoOrdinamento raise no notification, so changing them updates
        /// no binding. Until assigned, ColonnaOrdinamento is null and TipoOrdinamento is
        /// ListSortDirection.Ascending, the enum's zero value.
        /// </summary>
        public ListSortDirection TipoOrdinamento { get; set; }

        public string RiferimentoChannel
        {
            get { return riferimentochannel; }
            set
            {
                riferimentochannel = value;
                OnPropertyChanged("RiferimentoChannel");
            }
        }

        public ObservableCollection<Puntiaddebito> ListaPDA
        {
            get { return listapda; }
            set
            {
                listapda = value;
                OnPropertyChanged("ListaPDA");
            }
        }

        public ObservableCollection<Tabelle> ListaTipiStampaCancellazioni
        {
            get { return listatipistampacancellazioni; }
            set
            {
                listatipistampacancellazioni = value;
                OnPropertyChanged("ListaTipiStampaCancellazioni");
            }
        }

        public Tabelle TipoStampaCancellazione
        {
            // A single Tabelle value of the same type as the items in
            // ListaTipiStampaCancellazioni. It is not checked to belong to that list and may be
            // null.
            get { return tipostampacancellazione; }
            set
            {
                tipostampacancellazione = value;
                OnPropertyChanged("TipoStampaCancellazione");
            }
        }

        public ObservableCollection<Cancellationpolicy> ListaTipiPolitiche
        {
            get { return listatipipolitiche; }
            set
            {
                listatipipolitiche = value;
                OnPropertyChanged("ListaTipiPolitiche");
            }
        }

        public ObservableCollection<Cancellationpolicy> ListaTipiPoliticheCompleta
        {
            // ListaTipiPolitiche and ListaTipiPoliticheCompleta are stored separately. Nothing
            // here keeps the first one a subset of the second.
            get { return listatipipolitichecompleta; }
            set
            {
                listatipipolitichecompleta = value;
                OnPropertyChanged("ListaTipiPoliticheCompleta");
            }
        }

        public ObservableCollection<Cancellationpolicymetodi> ListaMetodiCancellazione
        {
            get { return listametodicancellazione; }
            set
            {
                listametodicancellazione = value;
                OnPropertyChanged("ListaMetodiCancellazione");
            }
        }

        public DateTime? DataInizioPreventivi
        {
            // The quote date range and structure id are nullable and independent. No ordering
            // between the two dates is enforced, and a null IdStrutturaRicettivaPreventivi is
            // accepted.
            get { return datainiziopreventivi; }
            set
            {
                datainiziopreventivi = value;
                OnPropertyChanged("DataInizioPreventivi");
            }
        }

        public DateTime? DataFinePreventivi
        {
            get { return datafinepreventivi; }
            set
            {
                datafinepreventivi = value;
                OnPropertyChanged("DataFinePreventivi");
            }
        }

        public int? IdStrutturaRicettivaPreventivi
        {
            get { return idstrutturaricettivapreventivi; }
            set
            {
                idstrutturaricettivapreventivi = value;
                OnPropertyChanged("IdStrutturaRicettivaPreventivi");
            }
        }

        public ObservableCollection<ElencoDisponibilitaPreventivi> ListaDisponibilitaPreventivi
        {
            // ListaDisponibilitaPreventivi and ListaPrezziPreventivi are replaced independently.
            // Assigning availability does not refresh prices or the reverse.
            get { return listadisponibilitapreventivi; }
            set
            {
                listadisponibilitapreventivi = value;
                OnPropertyChanged("ListaDisponibilitaPreventivi");
            }
        }

        public ObservableCollection<PrezziPreventivi> ListaPrezziPreventivi
        {
            get { return listaprezzipreventivi; }
            set
            {
                listaprezzipreventivi = value;
                OnPropertyChanged("ListaPrezziPreventivi");
            }
        }
        #endregion
    }
}
