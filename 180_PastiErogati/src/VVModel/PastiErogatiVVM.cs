using PastiErogati.DataAccess;
using PastiErogati.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace PastiErogati.VVModel
{
    /// <summary>
    /// Shared view-model for the list, edit and print controls; all three read and write the same
    /// current structure, date and entry.
    /// </summary>
    public class PastiErogatiVVM : Libreria.ZENRELORModel
    {
        // variabili
        PastiErogatiProvider provider;
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        System.Windows.Controls.Primitives.ScrollBar scrollodata;
        // variabili delle properties
        private Strutturericettive strutturacorrente;
        private ObservableCollection<Strutturericettive> listastrutture;
        private ObservableCollection<Tipologiapasti> listatipologiepasti;
        private ObservableCollection<Pastierogati> listapastierogati;
        private Pastierogati pastoerogatocorrente;
        private DateTime datalavoro;
        private DateTime dataerogazione;
        private int mesecorrente;
        private int annocorrente;
        // comandi dei pulsanti
        public Controlli.Command.DelegateCommand AggiornaPastoErogatoCommand { get; private set; }
        public Controlli.Command.DelegateCommand CancellaPastoErogatoCommand { get; private set; }
        public System.Windows.Controls.Primitives.ScrollBar ScrolloData
        {
            get { return scrollodata; }
            set
            {
                scrollodata = value;
                OnPropertyChanged("ScrolloData");
            }
        }
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        public ObservableCollection<Tipologiapasti> ListaTipologiePasti
        {
            get { return listatipologiepasti; }
            set
            {
                listatipologiepasti = value;
                OnPropertyChanged("ListaTipologiePasti");
            }
        }
        public ObservableCollection<Pastierogati> ListaPastiErogati
        {
            get { return listapastierogati; }
            set
            {
                listapastierogati = value;
                OnPropertyChanged("ListaPastiErogati");
            }
        }        
        public Pastierogati PastoErogatoCorrente
        {
            get { return pastoerogatocorrente; }
            set
            {
                pastoerogatocorrente = value;
                OnPropertyChanged("PastoErogatoCorrente");
            }
        }
        public DateTime DataLavoro            
        {
            get { return datalavoro; }
            set { datalavoro = value;
                OnPropertyChanged("DataLavoro");
            }
        }
        public DateTime DataErogazione
        {
            get
            {
                return dataerogazione;
            }
            set
            {
                // memorizzo il valore precedente
                DateTime olddata = dataerogazione;

                dataerogazione = value;
                OnPropertyChanged("DataErogazione");

                // Reloading only on a real change also keeps the scroll handler from triggering a
                // second query when it sets the same date.
                if (olddata != dataerogazione) // evito di gestirmi le tabelle anche quando la data non cambia
                {
                    CaricaPastiErogati();
                    if (ScrolloData is not null)
                    {
                        double diff = 0;

                        // se la data di lavoro è maggiore di quella corrente quindi se andrò indietro di giorni il numero deve essere positivo
                        if (DataLavoro > dataerogazione) diff = DataLavoro.Subtract(dataerogazione).Days / 10d;

                        // se la data di lavoro è minore di quella corrente quindi se andrò avanti di giorni il numero deve essere negativo
                        if (DataLavoro < dataerogazione) diff = dataerogazione.Subtract(DataLavoro).Days * -1 / 10d;

                        ScrolloData.Value = diff;
                    }
                }
            }
        }
        public int MeseCorrente
        {
            get
            {
                return mesecorrente;
            }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        public PastiErogatiVVM(PastiErogatiProvider provider)
        {
            this.provider = provider;

            // recupero delle strutture ricettive
            ListaStrutture = this.provider.GetStruttureRicettive();
            // poichè la lista strutture ce l'ho già ne setto una di default in questo caso l'unica che ho
            StrutturaCorrente = ListaStrutture?.FirstOrDefault();
            // recupero delle tipologie di pasti
            ListaTipologiePasti = this.provider.GetTipologiePasti();

            // recupero i dati generali hotel
            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            // The default date is the day before the hotel's working date.
            DataLavoro = DatiGeneraliHotel.DataLavoro.AddDays(-1);
            // Setting the date here runs CaricaPastiErogati before the commands exist, which is
            // harmless because the load does not use them.
            DataErogazione = DataLavoro;

            AggiornaPastoErogatoCommand = new Controlli.Command.DelegateCommand(o => AggiornaPastoErogato(), o => AttivaAggiornaPastoErogato());
            CancellaPastoErogatoCommand = new Controlli.Command.DelegateCommand(o => CancellaPastoErogato(), o => AttivaCancellaPastoErogato());

            // Explicit load because, on the very first assignment, the date setter reloads only
            // when the date differs from the field's default value.
            CaricaPastiErogati();           
        }

        internal void CaricaPastiErogati()
        {
            // senza struttura ricettiva non ci sono pasti da caricare
            if (StrutturaCorrente is null) return;

            // Loads only the entries for the selected structure on the shown day.
            ListaPastiErogati = provider.GetPastiErogati(StrutturaCorrente.Id, DataErogazione);
        }
        private bool AttivaAggiornaPastoErogato()
        {
            bool result = true;
            // se il pasto erogato corrente è nullo allora disattivo
            if (PastoErogatoCorrente is null) result = false;
            // se il pasto erogato corrente è diverso da nullo ed in più la tipologia pasti è 0 disattivo
            if (PastoErogatoCorrente is not null && PastoErogatoCorrente.IdTipologiaPasti == 0) result = false;

            if (ListaPastiErogati != null)
            {
                // se il pasto erogato corrente è diverso da nullo ed in più è un nuovo pasto inserito
                if (PastoErogatoCorrente is not null && PastoErogatoCorrente.Id == 0)
                {
                    // vedo se ho già quella tipologia di pasto erogato
                    Pastierogati pastoerogato = ListaPastiErogati.FirstOrDefault(z => z.IdTipologiaPasti == PastoErogatoCorrente.IdTipologiaPasti);
                    // se il pasto esiste vado in errore
                    if (pastoerogato is not null) result = false;
                }
            }
            return result;
        }

        private bool AttivaCancellaPastoErogato()
        {
            // se il pasto erogato corrente è nullo allora disattivo
            if (PastoErogatoCorrente is null) return false;

            // se il pasto erogato corrente è diverso da nullo allora se è un nuovo oggetto non attivo la cancellazione
            return PastoErogatoCorrente.Id != 0;
        }        
        /// <summary>
        /// richiamo pagina inserimento
        /// </summary>
        ///        
        public void NuovoPastoErogato()
        {
            // creo il pasto erogato
            PastoErogatoCorrente = new Pastierogati();
            // Requires a selected structure; the entry takes the structure and the date currently
            // shown.
            PastoErogatoCorrente.IdStrutturaRicettiva = StrutturaCorrente.Id;
            PastoErogatoCorrente.DataErogazione = DataErogazione;

            // richiamo la pagina di inserimento/modifica
            VediPageVisualizza();
        }
        /// <summary>
        /// aggiorno pasto erogato
        /// </summary>
        ///        
        public void AggiornaPastoErogato()
        {
            // aggiorno
            provider.AggiornaPastiErogati(PastoErogatoCorrente);

            // After saving, the edit control is closed and the list reloaded so it shows the
            // stored row.
            Esci();
        }
        /// <summary>
        /// cancello il pasto erogato
        /// </summary>
        private void CancellaPastoErogato()
        {
            // se non confermo non devo uscire
            if (System.Windows.MessageBox.Show("Confermi la cancellazione del pasto?",
                Libreria.InfoGlobali.TitoloMessaggio,
                System.Windows.MessageBoxButton.YesNo,
                System.Windows.MessageBoxImage.Question,
                System.Windows.MessageBoxResult.No) == System.Windows.MessageBoxResult.No)
                return;

            // cancello
            provider.CancellaPastiErogati(PastoErogatoCorrente);
            // Esci reloads the list, so the deleted row disappears.
            Esci();
        }
        internal void RichiamoStampa()
        {
            // Starts the print period at the month and year of the date being viewed.
            MeseCorrente = DataErogazione.Month;
            AnnoCorrente = DataErogazione.Year;
            Libreria.InfoPage.VediPage<UCPastiErogatiStampa>(ListaUC, this);
        }

        internal void Stampa()
        {
            // imposto la data inizio dall'anno
            DateTime datainizio = default;
            DateTime datafine = default;
            // A month of 0 selects the whole calendar year.
            if (mesecorrente != 0)
            {
                datainizio = new DateTime(AnnoCorrente, MeseCorrente, 1);
                datafine = datainizio.AddMonths(1);
                // Last day of the month: for February 2024 the start is 1 Feb, one month on is 1
                // Mar, and subtracting 1 day gives 29 Feb.
                datafine = datafine.AddDays(-datafine.Day);
            }
            else
            {
                datainizio = new DateTime(AnnoCorrente, 1, 1);
                datafine = new DateTime(AnnoCorrente, 12, 31);
            }

            ObservableCollection<Pastierogati> listapastierogati = provider.GetPastiErogati(StrutturaCorrente.Id, datainizio, datafine);

            ObservableCollection<PastiErogatiTotali> listatotalipasti = new ObservableCollection<PastiErogatiTotali>();

            // creo il riepilogo dei totali per tipologia
            foreach (Pastierogati item in listapastierogati)
            {
                // Rows with all three counts empty or zero do not create or change a total.
                if (Libreria.FunzioniNumeriche.IsNullOrZero(item.PastiColazione) && Libreria.FunzioniNumeriche.IsNullOrZero(item.PastiPranzo) && Libreria.FunzioniNumeriche.IsNullOrZero(item.PastiCena))
                    continue;
                // vedo se ho già inserito uno con lo stesso codice
                PastiErogatiTotali totalipasti = listatotalipasti.FirstOrDefault(x => x.IdTipologiaPasti == item.IdTipologiaPasti);
                // se non esiste lo creo
                if (totalipasti is null)
                {
                    // One totals row per meal type, in the order the types first appear in the
                    // period.
                    totalipasti = new PastiErogatiTotali();
                    totalipasti.IdTipologiaPasti = item.IdTipologiaPasti;
                    totalipasti.DescrizioneTipologia = item.DescrizioneTipologia;
                    listatotalipasti.Add(totalipasti);
                }

                // se esiste lo aggiorno
                totalipasti.PastiColazione = Libreria.FunzioniNumeriche.AggiungiValore(totalipasti.PastiColazione, item.PastiColazione);
                totalipasti.PastiPranzo = Libreria.FunzioniNumeriche.AggiungiValore(totalipasti.PastiPranzo, item.PastiPranzo);
                totalipasti.PastiCena = Libreria.FunzioniNumeriche.AggiungiValore(totalipasti.PastiCena, item.PastiCena);
            }



            List<Main.ParametriReport> parametri = new List<Main.ParametriReport>();

            GestioneAnagrafica.Model.Aziende Azienda = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            Main.ParametriReport NomeAzienda = new Main.ParametriReport();
            NomeAzienda.Nome = "RagionprineVaneAzienda";
            NomeAzienda.Valore = Azienda.RagionprineVane;
            parametri.Add(NomeAzienda);

            // creazione periodo riferimento
            string periodorif = Libreria.InfoGlobali.DescrizioneMese(MeseCorrente) + "  " + AnnoCorrente.ToString();

            Main.ParametriReport pr2 = new Main.ParametriReport();
            pr2.Nome = "PeriodoStampa";
            pr2.Valore = periodorif;

            parametri.Add(pr2);


            // due liste con due sorgenti dati
            List<object> listaog = new List<object>();
            // The report gets two data sources in this order, the detail rows first and then the
            // totals.
            listaog.Add(listapastierogati);
            listaog.Add(listatotalipasti);

            Main.ElsatixRepo report = new Main.ElsatixRepo("PastiErogati", listaog, "PastiErogati.rdlc", parametri, true);
            report.Show();
        }
        /// <summary>
        /// chiudo l'UC richiamo il metodo nel page
        /// </summary>
        ///         
        public void Chiudi()
        {
            Libreria.InfoGlobali.ChiudiPagina("PastiErogati");
        }
        /// <summary>
        /// uscita pagina
        /// </summary>
        /// 
        public void Esci()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
            CaricaPastiErogati();
        }
        /// <summary>
        /// richiamo pagina visualizza
        /// </summary>
        /// 
        public void VediPageVisualizza()
        {
            Libreria.InfoPage.VediPage<UCPastiErogati>(ListaUC, this);
        }
    }
}
