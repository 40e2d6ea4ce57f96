/*
 * Drives a quick-charge screen that edits one current charge at a time through
 * AddebitoRapidoProvider. The constructor loads properties, services, departments and recipients
 * in a fixed order. NuovoAddebito and ModificaAddebito first try to save a current charge with a
 * nonzero total; AggiornaAddebito validates, saves and recomputes the running total.
 * CaricaRepartiServizio, CambioReparto and ApplicaPrezzo choose the department and copy its price.
 * These methods touch controls on the UCAddebitoRapido in usercontrol, so it must be assigned
 * before they run.
 */
using AddebitoRapido.DataAccess;
using AddebitoRapido.Model;
using LibreriaHotel;
using System.Collections.ObjectModel;
using System.ComponentModel;
using Libreria;
using LibreriaHotel.Util;
using System.Windows;
using Libreria.GestioneTabelle;
using LibreriaHotel.DataAccess;

namespace AddebitoRapido.VVModel
{
    public class AddebitoRapidoVVM : INotifyPropertyChanged
    {
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }
        private UCAddebitoRapido usercontrol;
        public UCAddebitoRapido UserControl 
        { 
            get
            {
                return this.usercontrol;
            }
            set
            {
                this.usercontrol = value;
                OnPropertyChanged("UserControl");
            }
        }
        private AddebitoRapidoProvider provider; 
        public event PropertyChangedEventHandler? PropertyChanged;
        public Stack<System.Windows.Controls.UserControl> ListaUC;

        private DateTime dataerogazione;

        public DateTime DataErogazione
        {
            get
            {
                return this.dataerogazione;
            }
            set
            {
                this.dataerogazione = value;
                OnPropertyChanged("DataErogazione");
            }
        }

        private Model.Strutturericettive strutturafiltro;

        public Model.Strutturericettive StrutturaFiltro
        {
            get
            {
                return this.strutturafiltro;
            }
            set
            {
                this.strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;

        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get
            {
                return this.listastrutture;
            }
            set
            {
                this.listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private Reparti repartofiltro;

        public Reparti RepartoFiltro
        {
            get
            {
                return this.repartofiltro;
            }
            set
            {
                this.repartofiltro = value;
                OnPropertyChanged("RepartoFiltro");
            }
        }


        private Reparti repartoprecedente;

        public Reparti RepartoPrecedente
        {
            get
            {
                return this.repartoprecedente;
            }
            set
            {
                this.repartoprecedente = value;
                OnPropertyChanged("RepartoPrecedente");
            }
        }


        private ObservableCollection<Servizi> listaservizi;

        public ObservableCollection<Servizi> ListaServizi
        {
            get
            {
                return this.listaservizi;
            }
            set
            {
                this.listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        private ObservableCollection<Servizi> listaservizistruttura;

        public ObservableCollection<Servizi> ListaServiziStruttura
        {
            get
            {
                return this.listaservizistruttura;
            }
            set
            {
                this.listaservizistruttura = value;
                OnPropertyChanged("ListaServiziStruttura");
            }
        }

        private Servizi servizioprecedente;

        public Servizi ServizioPrecedente
        {
            get
            {
                return this.servizioprecedente;
            }
            set
            {
                this.servizioprecedente = value;
                OnPropertyChanged("ServizioPrecedente");
            }
        }

        private ObservableCollection<Reparti> listarepartifiltro;

        public ObservableCollection<Reparti> ListaRepartiFiltro
        {
            get
            {
                return this.listarepartifiltro;
            }
            set
            {
                this.listarepartifiltro = value;
                OnPropertyChanged("ListaRepartiFiltro");
            }
        }

        private ObservableCollection<Reparti> listareparti;

        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return this.listareparti;
            }
            set
            {
                this.listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        /// <summary>
        /// Filled from the ADDEBITOHOTEL table ordered by code; these are the charge types offered
        /// for a charge.
        /// </summary>
        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaaddebito;

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaAddebito
        {
            get
            {
                return this.listaaddebito;
            }
            set
            {
                this.listaaddebito = value;
                OnPropertyChanged("ListaAddebito");
            }
        }

        private ObservableCollection<Addebiti> listaaddebiti;

        public ObservableCollection<Addebiti> ListaAddebiti
        {
            get
            {
                return this.listaaddebiti;
            }
            set
            {
                this.listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }

        private Addebiti addebitocorrente;

        public Addebiti AddebitoCorrente
        {
            get
            {
                return this.addebitocorrente;
            }
            set
            {
                this.addebitocorrente = value;
                OnPropertyChanged("AddebitoCorrente");
            }
        }

        /// <summary>
        /// Set true while a charge is being created or edited, and false after it is saved or
        /// deleted.
        /// </summary>
        private bool swmodifica;

        public bool swModifica
        {
            get
            {
                return this.swmodifica;
            }
            set
            {
                this.swmodifica = value;
                OnPropertyChanged("swModifica");
            }
        }

        private bool swripetizioneservizio;

        public bool swRipetizioneServizio
        {
            get
            { 
                return this.swripetizioneservizio;
            }
            set
            {
                this.swripetizioneservizio = value;
                OnPropertyChanged("swRipetizioneServizio");
            }
        }

        private ObservableCollection<Model.Destinatari> listadestinatari;

        public ObservableCollection<Model.Destinatari> ListaDestinatari
        {
            get
            {
                return this.listadestinatari;
            }
            set
            {
                this.listadestinatari = value;
                OnPropertyChanged("ListaDestinatari");
            }
        }

        /// <summary>
        /// Sum of Totale over ListaAddebiti, recomputed after every save or delete rather than
        /// adjusted incrementally.
        /// </summary>
        private decimal totalebuoni;

        public decimal TotaleBuoni
        {
            get
            {
                return this.totalebuoni;
            }
            set
            {
                this.totalebuoni = value;
                OnPropertyChanged("TotaleBuoni");
            }
        }
        public AddebitoRapidoVVM(AddebitoRapidoProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            ListaAddebito = GestoreTabelle.GetTabelle("ADDEBITOHOTEL", OrdineTabelle.Codice);
            ListaStrutture = this.provider.CaricaStrutture();
            // Reading index 0 requires at least one property. The first property is the default,
            // and it is replaced by the session's current property only when that Id is nonzero
            // and present in the list.
            StrutturaFiltro = ListaStrutture[0];
            if (!FunzioniNumeriche.IsNullOrZero<int?>(InfoGlobali.IdStrutturaRicettivaCorrente) && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            // Services load with no department filter for the working date. CaricaDestinatari
            // below builds ListaServiziStruttura from this list, so this call must come first.
            ListaServizi = this.provider.CaricaServizi(null, DatiGeneraliHotel.DataLavoro);
            ListaRepartiFiltro = this.provider.CaricaReparti();
            ListaReparti = new ObservableCollection<Reparti>();
            // DataErogazione must be set before CaricaDestinatari, which passes it to the
            // provider.
            DataErogazione = DatiGeneraliHotel.DataLavoro;
            CaricaDestinatari();
            ListaAddebiti = new ObservableCollection<Addebiti>();
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Reloads services for the current department filter. With a filter, the department combo
        /// is locked to that single department; without one, the combo is reenabled so
        /// CaricaRepartiServizio can fill it for each service.
        /// </summary>
        internal void CaricaServizi()
        {
            Reparti? repartofiltro = this.RepartoFiltro;
            this.ListaServizi = this.provider.CaricaServizi(repartofiltro, this.DatiGeneraliHotel.DataLavoro);
            // A service qualifies when at least one of bridator department rows belongs to the selected
            // property.
            this.ListaServiziStruttura = new ObservableCollection<Servizi>(this.ListaServizi.Where(x => x.Reparti.Where(z => z.IdStrutturaRicettiva == StrutturaFiltro.Id).Count() != 0));
            if (repartofiltro != null)
            {
                usercontrol.cmbReparto.IsEnabled = false;
                ListaReparti = new ObservableCollection<Reparti>();
                ListaReparti.Add(RepartoFiltro);
            }
            else
                usercontrol.cmbReparto.IsEnabled = true;
        }

        internal void CaricaDestinatari()
        {
            if (StrutturaFiltro == null)
                return;
            ListaDestinatari = provider.CaricaDestinatari(StrutturaFiltro, DataErogazione);
            // Recomputed here so the property's service list follows StrutturaFiltro whenever
            // recipients are reloaded.
            this.ListaServiziStruttura = new ObservableCollection<Servizi>(this.ListaServizi.Where(x => x.Reparti.Where(z => z.IdStrutturaRicettiva == StrutturaFiltro.Id).Count() != 0));
        }

        /// <summary>
        /// A pending charge with a nonzero total is saved first; if validation fails, no new charge
        /// is made and the pending one stays current. A pending charge with a zero total is
        /// replaced without saving.
        /// </summary>
        internal void NuovoAddebito(Destinatari destinatarioprecedente, Servizi servizioprecedente)
        {
            if (AddebitoCorrente != null && AddebitoCorrente.Totale != 0)
                if (!AggiornaAddebito())
                    return;

            AddebitoCorrente = new Addebiti();
            AddebitoCorrente.DataAddebito = DatiGeneraliHotel.DataLavoro;
            AddebitoCorrente.DataErogazione = DataErogazione;
            if (RepartoFiltro != null)
                AddebitoCorrente.IdReparto = RepartoFiltro.Id;
            AddebitoCorrente.Addebito = "C";
            AddebitoCorrente.Quantita = 1;
            swModifica = true;
            // The previous recipient is reused except when InfoGlobali.LicenzaUso is "23", in
            // which case the user picks one again.
            if (destinatarioprecedente != null && InfoGlobali.LicenzaUso != "23" )
                AddebitoCorrente.Destinatario = destinatarioprecedente;
            if (servizioprecedente != null)
                AddebitoCorrente.Servizio = servizioprecedente;
            usercontrol.cmbDestinatari.Focus();
        }

        internal void ModificaAddebito(Addebiti addebito)
        {
            if (AddebitoCorrente != null && AddebitoCorrente.Totale != 0)
                if (!AggiornaAddebito())
                    return;
            UserControl = usercontrol;
            // The given object becomes current by reference; if it is already in ListaAddebiti,
            // AggiornaAddebito will not add it a second time.
            AddebitoCorrente = addebito;
            swModifica = true;
            UserControl.cmbDestinatari.Focus();
        }

        /// <summary>
        /// Checks run in order: recipient, presence in house, service, department, quantity and
        /// date. The first failure shows an error and returns false without saving. On success the
        /// charge is saved, added to ListaAddebiti if absent, and cleared, and TotaleBuoni is
        /// recomputed; for example, saved totals 10 and 15.5 give 25.5. Callers must ensure
        /// AddebitoCorrente is not null.
        /// </summary>
        internal bool AggiornaAddebito()
        {
            if (AddebitoCorrente.Destinatario == null)
            {
                MessageBox.Show("Manca destinatario servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            // This presence check reads Destinatario.Id, so it must stay after the null check
            // above.
            if (!LibreriaHotelProvider.VerificaPresenzaOspiteInCasa(AddebitoCorrente.Destinatario.Id))
            {
                MessageBox.Show("Attenzione l'ospite non risulta presente in casa.",InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            if (AddebitoCorrente.Servizio == null)
            {
                MessageBox.Show("Manca il servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (AddebitoCorrente.Reparto == null)
            {
                MessageBox.Show("Manca il reparto", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (AddebitoCorrente.Quantita == 0)
            {
                MessageBox.Show("Manca la quantità", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            if (AddebitoCorrente.DataErogazione == null)
            {
                MessageBox.Show("Manca la data di erogazione del servizio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            provider.AggiornaAddebito(AddebitoCorrente);
            if (ListaAddebiti.IndexOf(AddebitoCorrente) < 0)
                ListaAddebiti.Add(AddebitoCorrente);
            swModifica = false;
            AddebitoCorrente = null;
            // Makes the value field focusable again after ApplicaPrezzo may have locked it when a
            // department price was copied.
            UserControl.txtValore.Focusable = true;
            TotaleBuoni = ListaAddebiti.Select(x => x.Totale).Sum();
            return true;
        }

        /// <summary>
        /// Sends the current charge to the provider for deletion, removes it from ListaAddebiti
        /// only when it is there, then resets the edit state and the total as AggiornaAddebito
        /// does.
        /// </summary>
        internal void CancellaAddebito()
        {
            provider.CancellaAddebito(AddebitoCorrente);
            if (ListaAddebiti.IndexOf(AddebitoCorrente) >= 0)
                ListaAddebiti.Remove(AddebitoCorrente);
            swModifica = false;
            AddebitoCorrente = null;
            UserControl.txtValore.Focusable = true;
            TotaleBuoni = ListaAddebiti.Select(x => x.Totale).Sum();
        }

        /// <summary>
        /// Does nothing without a current charge and recipient. With a department filter, the
        /// charge simply takes that department and no price is applied. Otherwise the offered
        /// departments are those whose row belongs to the recipient's property. The first one
        /// becomes the charge's department, and the combo is enabled only when there are two or
        /// more.
        /// </summary>
        internal void CaricaRepartiServizio(Servizi servizio)
        {
            Reparti reparto;
            if (AddebitoCorrente == null) return;
            if (AddebitoCorrente.Destinatario == null) return;
            if (RepartoFiltro != null)
            {
                AddebitoCorrente.Reparto = RepartoFiltro;
            }
            else
            {
                ListaReparti = new ObservableCollection<Reparti>();
                foreach (Servizireparti item in servizio.Reparti)
                {
                    if (item.IdStrutturaRicettiva == AddebitoCorrente.Destinatario.IdStruttura)
                                ListaReparti.Add(ListaRepartiFiltro.First(x => x.Id == item.IdReparto));
                }
                if (ListaReparti.Count() == 0)
                {
                    AddebitoCorrente.Reparto = null;
                    return;
                }
                else
                {
                    reparto = ListaReparti[0];
                    if (ListaReparti.Count() > 1)
                        usercontrol.cmbReparto.IsEnabled = true;
                    else
                    {
                        usercontrol.cmbReparto.IsEnabled = false;
                    }
                    // The price row is found by StrutturaFiltro rather than by the recipient's
                    // property used above, so a matching row must exist for StrutturaFiltro.
                    if (!FunzioniNumeriche.IsNullOrZero<decimal?>(AddebitoCorrente.Servizio.Reparti.First(x => x.IdReparto == reparto.Id && x.IdStrutturaRicettiva==StrutturaFiltro.Id).Prezzo))
                    {
                        // The price is applied when the value is still 0, or when there is a value
                        // but the service differs from ServizioPrecedente. For example, value 0
                        // and price 12 gives 12; value 8 with the same service as before stays 8.
                        if (AddebitoCorrente.Valore != 0)
                        {
                            if (!(ServizioPrecedente == servizio))
                                ApplicaPrezzo(reparto);
                        }
                        else
                        {
                            ApplicaPrezzo(reparto);
                        }
                       
                    }
                    // Set only on this path, so with a department filter or no matching
                    // department, ServizioPrecedente keeps the earlier service.
                    ServizioPrecedente = servizio;
                    AddebitoCorrente.Reparto = reparto;
                }
            }
        }

        /// <summary>
        /// Reads Prezzo.Value, so callers first confirm the price is set. The value field then
        /// becomes unfocusable until AggiornaAddebito or CancellaAddebito restores it.
        /// </summary>
        internal void ApplicaPrezzo(Reparti reparto)
        {
            AddebitoCorrente.Valore = AddebitoCorrente.Servizio.Reparti.First(x=>x.IdReparto==reparto.Id && x.IdStrutturaRicettiva==StrutturaFiltro.Id).Prezzo.Value;
            usercontrol.txtValore.Focusable = false;
        }

        /// <summary>
        /// Same rule as in CaricaRepartiServizio, keyed on the department: a set price overwrites
        /// the value when the value is 0 or the department differs from RepartoPrecedente. Requires
        /// a current charge whose service has a row for this department and StrutturaFiltro.
        /// </summary>
        internal void CambioReparto(Reparti reparto)
        {
            if (!FunzioniNumeriche.IsNullOrZero<decimal?>(AddebitoCorrente.Servizio.Reparti.First(x=>x.IdReparto==reparto.Id && x.IdStrutturaRicettiva== StrutturaFiltro.Id).Prezzo))
            {
                if (AddebitoCorrente.Valore != 0)
                {
                    if (!(RepartoPrecedente==reparto))
                        ApplicaPrezzo(reparto);
                }
                else
                {
                    ApplicaPrezzo(reparto);
                }
            }
            // Updated even when no price was applied, so returning to this department later keeps
            // a value the user typed.
            RepartoPrecedente = reparto;
        }

    }
}
