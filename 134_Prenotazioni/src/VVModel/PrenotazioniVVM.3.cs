/*
 * Holds the bindable state for quotes, quote history, email and deposit lists, holiday bonus
 * entry, online payment and PDF sending. Most properties store the value in a lowercase backing
 * field and then raise OnPropertyChanged with their own name, so bound screens re-read them. The
 * quote filters and the email filters are parallel groups with separate fields, so setting one
 * group never changes the other. The only state shared between properties is the change event
 * itself. No setter validates, compares or links values, so callers must keep selections, ranges
 * and related fields consistent.
 */
using System.ComponentModel;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using Prenotazioni.Model;
using GestioneAnagrafica.Model;
using Libreria.GestioneTabelle;
using LibreriaModelStampe.Model;
using Libreria;
using static Libreria.Email;

namespace Prenotazioni.VVModel
{
    public partial class PrenotazioniVVM : INotifyPropertyChanged
    {

        #region Proprietà

        /// <summary>
        /// Auto-property without notification: a screen that binds to it sees only the value
        /// present when it first reads it, and later assignments pass unannounced.
        /// </summary>
        public UCPrenotazioniPreventiviGestione UCPreventivi { get; set; }

        /// <summary>
        /// Every setter in this class raises OnPropertyChanged even when the new value equals the
        /// old one, so bound screens refresh on each assignment. The name string must match the
        /// property name exactly, because renaming the property alone would break the binding
        /// without any compile error.
        /// </summary>
        /// <summary>
        /// No range check is made here, so zero or a negative count is stored and announced as
        /// given. The same holds for the infant, child and teen counts below.
        /// </summary>
        public int NumeroAdultiPreventivi
        {
            get
            {
                return numeroadultipreventivi;
            }
            set
            {
                // The field is written before the event is raised, so any handler that reads
                // NumeroAdultiPreventivi during the notification already gets the new value.
                // Swapping these two lines would make handlers see the old count.
                numeroadultipreventivi = value;
                OnPropertyChanged("NumeroAdultiPreventivi");
            }
        }

        public int NumeroInfantiPreventivi
        {
            get
            {
                return numeroinfantipreventivi;
            }
            set
            {
                numeroinfantipreventivi = value;
                OnPropertyChanged("NumeroInfantiPreventivi");
            }
        }

        public int NumeroBambiniPreventivi
        {
            get
            {
                return numerobambinipreventivi;
            }
            set
            {
                numerobambinipreventivi = value;
                OnPropertyChanged("NumeroBambiniPreventivi");
            }
        }

        public int NumeroRagazziPreventivi
        {
            get
            {
                return numeroragazzipreventivi;
            }
            set
            {
                numeroragazzipreventivi = value;
                OnPropertyChanged("NumeroRagazziPreventivi");
            }
        }

        /// <summary>
        /// Replacing the reference raises the event, and null is stored and announced like any
        /// other value. Changing members of the held object does not pass through this setter, so
        /// it raises nothing here.
        /// </summary>
        public PreventivoPrenotazione PreventivoCorrente
        {
            get
            {
                return preventivocorrente;
            }
            set
            {
                preventivocorrente = value;
                OnPropertyChanged("PreventivoCorrente");
            }
        }


        /// <summary>
        /// Kept apart from PreventivoCorrente and PreventivoStoricoCorrente. Setting one of the
        /// three never updates the others, so callers that switch the current quote must also set
        /// its prices and history entry.
        /// </summary>
        public PrezziPreventivi PrezziPreventiviCorrente
        {
            get
            {
                return prezzipreventivicorrente;
            }
            set
            {
                prezzipreventivicorrente = value;
                OnPropertyChanged("PrezziPreventiviCorrente");
            }
        }

        public Preventivistorico PreventivoStoricoCorrente
        {
            get
            {
                return preventivostoricocorrente;
            }
            set
            {
                preventivostoricocorrente = value;
                OnPropertyChanged("PreventivoStoricoCorrente");
            }
        }

        /// <summary>
        /// Nullable, so null is kept and means no start date. No check compares it with
        /// DataFinePreventiviFiltro, so an inverted range such as start 10 and end 5 is stored as
        /// given.
        /// </summary>
        public DateTime? DataInizioPreventiviFiltro
        {
            get
            {
                return datainiziopreventivifiltro;
            }
            set
            {
                datainiziopreventivifiltro = value;
                OnPropertyChanged("DataInizioPreventiviFiltro");
            }
        }

        /// <summary>
        /// Set independently of the start date. Any ordering between the two must be enforced by
        /// whatever reads the filter.
        /// </summary>
        public DateTime? DataFinePreventiviFiltro
        {
            get
            {
                return datafinepreventivifiltro;
            }
            set
            {
                datafinepreventivifiltro = value;
                OnPropertyChanged("DataFinePreventiviFiltro");
            }
        }

        /// <summary>
        /// Null and an empty string are stored as given and remain distinct values. No trimming or
        /// case change is applied.
        /// </summary>
        public string DescrizionePreventiviFiltro
        {
            get
            {
                return descrizionepreventivifiltro;
            }
            set
            {
                descrizionepreventivifiltro = value;
                OnPropertyChanged("DescrizionePreventiviFiltro");
            }
        }

        /// <summary>
        /// Replacing the list raises the event, but TipoDatePreventivi is not cleared or checked. A
        /// selection can therefore point to an item that is no longer in the new list.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoDate
        {
            get
            {
                return listatipodate;
            }
            set
            {
                listatipodate = value;
                OnPropertyChanged("ListaTipoDate");
            }
        }

        /// <summary>
        /// The setter does not check that the value is one of the ListaTipoDate items.
        /// </summary>
        public Tabelle TipoDatePreventivi
        {
            get
            {
                return tipodatepreventivi;
            }
            set
            {
                tipodatepreventivi = value;
                OnPropertyChanged("TipoDatePreventivi");
            }
        }

        /// <summary>
        /// Holds an Anagrafica reference as the contact filter. Null is accepted and announced.
        /// </summary>
        public Anagrafica ReferentePreventiviFiltro
        {
            get
            {
                return referentepreventivifiltro;
            }
            set
            {
                referentepreventivifiltro = value;
                OnPropertyChanged("ReferentePreventiviFiltro");
            }
        }

        /// <summary>
        /// Adding or removing items inside this ObservableCollection is reported through its own
        /// collection events. Assigning a new collection goes through this setter.
        /// </summary>
        public ObservableCollection<Tabelle> ListaStatoPreventivoFiltro
        {
            get
            {
                return listastatopreventivofiltro;
            }
            set
            {
                listastatopreventivofiltro = value;
                OnPropertyChanged("ListaStatoPreventivoFiltro");
            }
        }

        /// <summary>
        /// Nullable id: null is a distinct state from 0, so code that reads it has to treat the two
        /// cases separately.
        /// </summary>
        public int? IdStrutturaRicettivaPreventiviFiltro
        {
            get
            {
                return idstrutturaricettivapreventivifiltro;
            }
            set
            {
                idstrutturaricettivapreventivifiltro = value;
                OnPropertyChanged("IdStrutturaRicettivaPreventiviFiltro");
            }
        }

        /// <summary>
        /// The quote list being shown. Filling it is left to the callers, and the filter properties
        /// above do not refresh it when they change.
        /// </summary>
        public ObservableCollection<PreventivoPrenotazione> ListaPreventivi
        {
            get
            {
                return listapreventivi;
            }
            set
            {
                listapreventivi = value;
                OnPropertyChanged("ListaPreventivi");
            }
        }

        /// <summary>
        /// Plain lookup list, notified only when the whole collection is replaced.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiContatto
        {
            get
            {
                return listatipicontatto;
            }
            set
            {
                listatipicontatto = value;
                OnPropertyChanged("ListaTipiContatto");
            }
        }


        /// <summary>
        /// History entries for quotes. PreventivoStoricoCorrente is not required to be one of these
        /// items.
        /// </summary>
        public ObservableCollection<Preventivistorico> ListaStoricoPreventivo
        {
            get
            {
                return listastoricopreventivo;
            }
            set
            {
                listastoricopreventivo = value;
                OnPropertyChanged("ListaStoricoPreventivo");
            }
        }

        /// <summary>
        /// Replacing this list does not touch any current state value, because it is only the list
        /// of choices offered.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCambiStato
        {
            get
            {
                return listacambistato;
            }
            set
            {
                listacambistato = value;
                OnPropertyChanged("ListaCambiStato");
            }
        }

        /// <summary>
        /// This property raises no change notification, so a new collection assigned here after
        /// binding is not picked up by the screen. Changes inside the existing collection still
        /// reach the screen through bridator own collection events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiDocumenti { get; set; }

        /// <summary>
        /// Start of the email filter group. It mirrors the quote date filter but uses its own
        /// field, so the two ranges never share values.
        /// </summary>
        public DateTime? DataInizioEmailFiltro
        {
            get
            {
                return datainizioemailfiltro;
            }
            set
            {
                datainizioemailfiltro = value;
                OnPropertyChanged("DataInizioEmailFiltro");
            }
        }

        /// <summary>
        /// As with the quote filter, nothing checks that this end date comes after
        /// DataInizioEmailFiltro.
        /// </summary>
        public DateTime? DataFineEmailFiltro
        {
            get
            {
                return datafineemailfiltro;
            }
            set
            {
                datafineemailfiltro = value;
                OnPropertyChanged("DataFineEmailFiltro");
            }
        }

        /// <summary>
        /// Free-text email filter, stored without normalisation. Null and empty stay distinct.
        /// </summary>
        public string DescrizioneEmailFiltro
        {
            get
            {
                return descrizioneemailfiltro;
            }
            set
            {
                descrizioneemailfiltro = value;
                OnPropertyChanged("DescrizioneEmailFiltro");
            }
        }

        /// <summary>
        /// Email-side counterpart of ListaTipoDate, kept as a separate collection so each filter
        /// can be given its own choices.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipoDateEmail
        {
            get
            {
                return listatipodateemail;
            }
            set
            {
                listatipodateemail = value;
                OnPropertyChanged("ListaTipoDateEmail");
            }
        }

        /// <summary>
        /// Not validated against ListaTipoDateEmail.
        /// </summary>
        public Tabelle TipoDateEmail
        {
            get
            {
                return tipodateemail;
            }
            set
            {
                tipodateemail = value;
                OnPropertyChanged("TipoDateEmail");
            }
        }

        /// <summary>
        /// Nullable like the quote-side id. null and 0 are different states.
        /// </summary>
        public int? IdStrutturaRicettivaEmailFiltro
        {
            get
            {
                return idstrutturaricettivaemailfiltro;
            }
            set
            {
                idstrutturaricettivaemailfiltro = value;
                OnPropertyChanged("IdStrutturaRicettivaEmailFiltro");
            }
        }

        /// <summary>
        /// Channel choices for the email filter. Changes to the items travel through the
        /// collection's own events.
        /// </summary>
        public ObservableCollection<Tabelle> ListaCanaliEmailFiltro
        {
            get
            {
                return listacanaliemailfiltro;
            }
            set
            {
                listacanaliemailfiltro = value;
                OnPropertyChanged("ListaCanaliEmailFiltro");
            }
        }

        /// <summary>
        /// Bookings listed for email. The element type is Prenotazioni.Model.Prenotazioni, written
        /// in full because Prenotazioni is also the namespace name.
        /// </summary>
        public ObservableCollection<Prenotazioni.Model.Prenotazioni> ListaPrenotazioniEmail
        {
            get
            {
                return listaprenotazioniemail;
            }
            set
            {
                listaprenotazioniemail = value;
                OnPropertyChanged("ListaPrenotazioniEmail");
            }
        }

        /// <summary>
        /// Replacing the account list leaves AccountSelezionato as it was.
        /// </summary>
        public ObservableCollection<AccountUtente> ListaAccount
        {
            get
            {
                return listaaccount;
            }
            set
            {
                listaaccount = value;
                OnPropertyChanged("ListaAccount");
            }
        }

        /// <summary>
        /// Not checked against ListaAccount, and null is accepted.
        /// </summary>
        public AccountUtente AccountSelezionato
        {
            get
            {
                return accountselezionato;
            }
            set
            {
                accountselezionato = value;
                OnPropertyChanged("AccountSelezionato");
            }
        }

        /// <summary>
        /// Replacing this list does not reset TipoEmailSelezionato.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiEmail
        {
            get
            {
                return listatipiemail;
            }
            set
            {
                listatipiemail = value;
                OnPropertyChanged("ListaTipiEmail");
            }
        }

        /// <summary>
        /// The selected email type. Nothing checks that it belongs to ListaTipiEmail.
        /// </summary>
        public Tabelle TipoEmailSelezionato
        {
            get
            {
                return tipoemailselezionato;
            }
            set
            {
                tipoemailselezionato = value;
                OnPropertyChanged("TipoEmailSelezionato");
            }
        }

        /// <summary>
        /// Plain flag. Raising the event on every assignment means a binding also refreshes when
        /// the same value is set again.
        /// </summary>
        public bool SelezioneEmail
        {
            get
            {
                return selezioneemail;
            }
            set
            {
                selezioneemail = value;
                OnPropertyChanged("SelezioneEmail");
            }
        }

        /// <summary>
        /// Bonus payment type, set separately from CodiceBonus and ImportoBonus. No setter here
        /// requires the three to be filled together.
        /// </summary>
        public Tipiincassi TipoIncassoBonusVacanza
        {
            get
            {
                return tipoincassobonusvacanza;
            }
            set
            {
                tipoincassobonusvacanza = value;
                OnPropertyChanged("TipoIncassoBonusVacanza");
            }
        }

        /// <summary>
        /// The code is stored as given, including null or empty.
        /// </summary>
        public string CodiceBonus
        {
            get
            {
                return codicebonus;
            }
            set
            {
                codicebonus = value;
                OnPropertyChanged("CodiceBonus");
            }
        }

        /// <summary>
        /// Nullable amount, so null (not entered) and 0 are distinct. No sign or range check is
        /// made, so a negative value is kept.
        /// </summary>
        public decimal? ImportoBonus
        {
            get
            {
                return importobonus;
            }
            set
            {
                importobonus = value;
                OnPropertyChanged("ImportoBonus");
            }
        }

        /// <summary>
        /// Replaced as a whole through this setter. Changes to individual entries are reported by
        /// the collection itself.
        /// </summary>
        public ObservableCollection<Colazioni> ListaColazioni
        {
            get
            {
                return listacolazioni;
            }
            set
            {
                listacolazioni = value;
                OnPropertyChanged("ListaColazioni");
            }
        }

        /// <summary>
        /// The current online payment. Replacing it is announced, while changes to its members go
        /// unannounced here.
        /// </summary>
        public PagamentiOnline PagamentoOnlineCorrente
        {
            get
            {
                return pagamentoonlinecorrente;
            }
            set
            {
                pagamentoonlinecorrente = value;
                OnPropertyChanged("PagamentoOnlineCorrente");
            }
        }

        /// <summary>
        /// Auto-property with the same name as its type. C# allows this and resolves each use of
        /// the name from context. Assignments raise no change event.
        /// </summary>
        public RispostaRT RispostaRT { get; set; }

        /// <summary>
        /// The event name is "swPdf", matching the property name including its lowercase start, not
        /// the field name swpdf. A binding listening for another spelling would not refresh.
        /// </summary>
        public bool swPdf
        {
            get
            {
                return swpdf;
            }
            set
            {
                swpdf = value;
                OnPropertyChanged("swPdf");
            }
        }

        /// <summary>
        /// Address stored as given, with no format check.
        /// </summary>
        public string EmailPdf
        {
            get
            {
                return emailpdf;
            }
            set
            {
                emailpdf = value;
                OnPropertyChanged("EmailPdf");
            }
        }

        /// <summary>
        /// Current deposit text. It is independent of AbilitaModificaTestoAcconto, so turning
        /// editing on or off never changes this value.
        /// </summary>
        public TestiAcconti TestoAccontoCorrente
        {
            get
            {
                return testoaccontocorrente;
            }
            set
            {
                testoaccontocorrente = value;
                OnPropertyChanged("TestoAccontoCorrente");
            }
        }

        /// <summary>
        /// Only a flag for the screen. The setter does not lock or unlock TestoAccontoCorrente
        /// itself.
        /// </summary>
        public bool AbilitaModificaTestoAcconto
        {
            get
            {
                return abilitamodificatestoacconto;
            }
            set
            {
                abilitamodificatestoacconto = value;
                OnPropertyChanged("AbilitaModificaTestoAcconto");
            }
        }

        /// <summary>
        /// Replacing the list does not reset TestoAccontoCorrente to one of its items.
        /// </summary>
        public ObservableCollection<TestiAcconti> ListaTestiAcconti
        {
            get
            {
                return listatestiacconti;
            }
            set
            {
                listatestiacconti = value;
                OnPropertyChanged("ListaTestiAcconti");
            }
        }

        /// <summary>
        /// A List rather than an ObservableCollection, so adding or removing entries raises no
        /// event at all. A bound screen sees changes only when a new list is assigned here.
        /// </summary>
        public List<StrutturericettiveInterfacciamenti> InterfacciamentiPO
        {
            get
            {
                return interfacciamentipo;
            }
            set
            {
                interfacciamentipo = value;
                OnPropertyChanged("InterfacciamentiPO");
            }
        }

        /// <summary>
        /// Room resources for an activity. It is kept separate from ListaComponentiAttivita, so the
        /// two can fall out of step unless callers fill both.
        /// </summary>
        public ObservableCollection<Prenotazionirisorse> ListaCamereAttivita
        {
            get
            {
                return listacamereattivita;
            }
            set
            {
                listacamereattivita = value;
                OnPropertyChanged("ListaCamereAttivita");
            }
        }

        /// <summary>
        /// Member list paired with ListaCamereAttivita. Assigning it raises only its own event.
        /// </summary>
        public ObservableCollection<Prenotazionicomponenti> ListaComponentiAttivita
        {
            get
            {
                return listacomponentiattivita;
            }
            set
            {
                listacomponentiattivita = value;
                OnPropertyChanged("ListaComponentiAttivita");
            }
        }

        /// <summary>
        /// This shares bridator element type with ListaPrenotazioniEmail, but the two properties are
        /// separate fields, so filling one does not fill the other.
        /// </summary>
        public ObservableCollection<Prenotazioni.Model.Prenotazioni> ListaAcconti
        {
            // Deposit bookings. Replacing the collection raises the event, and null is accepted as
            // a new value.
            get
            {
                return listaacconti;
            }
            set
            {
                listaacconti = value;
                OnPropertyChanged("ListaAcconti");
            }
        }
        #endregion
    }
}
