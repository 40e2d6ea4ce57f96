/*
 * View model shared by the airports and flights pages. It reads airports from table "AEP" and
 * flights from "VPT" into observable lists. It holds the record being edited and the
 * swModificabile flag, and reports each change through PropertyChanged. Both editing flows follow
 * one order: Aggiungi or Modifica fills the current record and sets the flag; Aggiorna checks and
 * saves, or Cancella confirms and deletes. Each of those two steps then clears the record and flag
 * and re-reads the list. Aggiorna and Cancella use the current record without a null check, so
 * they follow an Aggiungi or Modifica.
 */
using Libreria;
using GestioneVoli.Model;
using Libreria.GestioneTabelle;
using Controlli;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;


namespace GestioneVoli.VVModel
{
    public class GestioneVoliVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Page stack given to InfoPage.CambiaPage when switching pages. Page1 creates it and
        /// pushes the first page.
        /// </summary>
        public Stack<UserControl> ListaUC;

        public PannelloBottoni Pannello { get; set; }

        private double altezzapannello;

        public event PropertyChangedEventHandler PropertyChanged = null;

        private AeroPorti aeroportocorrente;
        private ObservableCollection<AeroPorti> listaaeroporti;
        /// <summary>
        /// True from Aggiungi or Modifica until a save or delete succeeds. It stays true when
        /// validation or the save fails.
        /// </summary>
        private bool swmodificabile;
        /// <summary>
        /// Typed as plain Voli, so the display-only fields of list rows are not part of the edited
        /// record.
        /// </summary>
        private Voli volocorrente;
        private ObservableCollection<VisualizzazioneVoli> listavoli;
        private ObservableCollection<Tabelle> listatipi;



        public double AltezzaPannello
        {
            get 
            {
                return altezzapannello;
            }
            set 
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }

        public AeroPorti AeroportoCorrente
        {
            get { return aeroportocorrente; }
            set { aeroportocorrente = value; OnPropertyChanged("AeroportoCorrente"); }
        }

        public ObservableCollection<AeroPorti> ListaAeroporti
        {
            get { return listaaeroporti; }
            set { listaaeroporti = value; OnPropertyChanged("ListaAeroporti"); }
        }

        public bool swModificabile
        {
            get { return swmodificabile; }
            set { swmodificabile = value; OnPropertyChanged("swModificabile"); }
        }

        public Voli VoloCorrente
        {
            get { return volocorrente; }
            set { volocorrente = value; OnPropertyChanged("VoloCorrente"); }
        }

        public ObservableCollection<VisualizzazioneVoli> ListaVoli
        {
            get { return listavoli; }
            set { listavoli = value; OnPropertyChanged("ListaVoli"); }
        }

        public ObservableCollection<Tabelle> ListaTipi
        {
            get { return listatipi; }
            set { listatipi = value; OnPropertyChanged("ListaTipi"); }
        }

        /// <summary>
        /// Fixed flight-type choices with codes "A" and "P", the same codes AggiornaVolo tests when
        /// it words its prompt.
        /// </summary>
        public GestioneVoliVVM()
        {

            ListaTipi = new ObservableCollection<Tabelle>();
            ListaTipi.Add(new Tabelle { Codice = "A", Descrizione = "ARRIVO" });
            ListaTipi.Add(new Tabelle { Codice = "P", Descrizione = "PARTENZA" });










        }

        /// <summary>
        /// Needs Pannello set first. The panel is emptied before the two buttons are added, so
        /// repeated calls do not duplicate them. Aeroporti is marked active because Page1 shows the
        /// airports page first.
        /// </summary>
        internal void CreaPannello()
        {

            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;


            Pannello.BottoneAttivo = "";


            Pannello.AggiungiBottone("Aeroporti", (Action)RichiamoAeroporti);
            Pannello.AggiungiBottone("Voli", (Action)RichiamoVoli);




            Pannello.BottoneAttivo = "Aeroporti";

        }

        private void RichiamoAeroporti()
        {

            LeggiAeroporti();

            InfoPage.CambiaPage<UCGestioneVoliAeroporti>(ListaUC, this);
        }

        /// <summary>
        /// Airports are re-read before flights because LeggiVoli looks up each flight's airport
        /// description in ListaAeroporti.
        /// </summary>
        private void RichiamoVoli()
        {

            LeggiAeroporti();
            LeggiVoli();

            InfoPage.CambiaPage<UCGestioneVoliVoli>(ListaUC, this);
        }



        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Replaces the whole collection, and the setter notifies bound views.
        /// </summary>
        internal void LeggiAeroporti()
        {
            ListaAeroporti = Libreria.TabellaParametri.LetturaTabella<AeroPorti>("AEP", new AeroPorti());
        }
        internal void AggiungiAeroporto()
        {
            AeroportoCorrente = new AeroPorti();
            swModificabile = true;
        }
        /// <summary>
        /// Works on the object returned by Clone() rather than on the list row itself.
        /// </summary>
        internal void ModificaAeroporto(AeroPorti item)
        {
            AeroportoCorrente = item.Clone() as AeroPorti;
            swModificabile = true;
        }
        /// <summary>
        /// Blank or whitespace code or description returns silently, and a failed save also
        /// returns. In both cases the record stays in edit mode. Only after a successful save is
        /// edit state cleared and the list re-read.
        /// </summary>
        internal void AggiornaAeroporto()
        {
            if (string.IsNullOrWhiteSpace(AeroportoCorrente.Codice)) return;
            if (string.IsNullOrWhiteSpace(AeroportoCorrente.Descrizione)) return;


            if (!Libreria.TabellaParametri.AggiornaTabella<AeroPorti>(AeroportoCorrente, "AEP")) return;

            swModificabile = false;
            AeroportoCorrente = null;
            LeggiAeroporti();
        }
        /// <summary>
        /// The default button is No. A record with Id 0, such as one just made by
        /// AggiungiAeroporto, makes no table call; only its edit state is cleared.
        /// </summary>
        internal void CancellaAeroporto()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'elemento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (AeroportoCorrente.Id != 0)
                if (!Libreria.TabellaParametri.CancellaTabella(AeroportoCorrente.Id)) return;

            swModificabile = false;
            AeroportoCorrente = null;
            LeggiAeroporti();
        }




        /// <summary>
        /// Turns each stored flight into a display row. It copies the properties, then adds the
        /// airport description, which is left unset when no airport Id matches.
        /// </summary>
        internal void LeggiVoli()
        {

            ObservableCollection<Voli> listatemp = Libreria.TabellaParametri.LetturaTabella<Voli>("VPT", new Voli());

            ListaVoli = new ObservableCollection<VisualizzazioneVoli>();

            foreach (Voli item in listatemp)
            {
                VisualizzazioneVoli voli = new VisualizzazioneVoli();
                Libreria.GestioneDB.CopiaProprieta(item, voli);

                AeroPorti aeroporto = ListaAeroporti.FirstOrDefault(x => x.Id == item.IdAeroporto);
                if(aeroporto!=null) voli.DescrizioneAeroporto = aeroporto.Descrizione;

                // A non-zero time such as 08:30 prints as "08:30:00" and is cut to "08:30". A zero
                // time becomes five spaces, so a flight with start 08:30, no end and taxi 10:15
                // shows "08:30", a blank end slot, and "10:15".
                voli.DescrizioneOre = "Bus: " + (item.CoachOraInizio.IsNullOrZero() ? "     " : item.CoachOraInizio.ToString().Substring(0,5))
                    + " - " + (item.CoachOraFine.IsNullOrZero() ? "     " : item.CoachOraFine.ToString().Substring(0,5))
                    + "   Taxi: " + (item.TaxiOra.IsNullOrZero() ? "     " : item.TaxiOra.ToString().Substring(0,5));
                
                ListaVoli.Add(voli);
            }

        }
        /// <summary>
        /// New flights start as type "P" with an empty description rather than null.
        /// </summary>
        internal void AggiungiVolo()
        {
            VoloCorrente = new Voli();
            VoloCorrente.Tipo = "P";
            VoloCorrente.Descrizione = string.Empty;
            swModificabile = true;
        }
        /// <summary>
        /// The selected row's properties go into a new Voli, so edits do not touch the list row
        /// until a save re-reads the list.
        /// </summary>
        internal void ModificaVolo(VisualizzazioneVoli item)
        {
            VoloCorrente = new Voli();

            Libreria.GestioneDB.CopiaProprieta(item, VoloCorrente);

            swModificabile = true;
        }
        /// <summary>
        /// Code, airport and coach start time are all required. The stored version is read before
        /// saving because the save overwrites it. After saving, a changed start time on an existing
        /// flight with bookings prompts (default Yes) to copy the new time into them. A new flight
        /// keeps voloold.Id at 0 and skips that step.
        /// </summary>
        internal void AggiornaVolo()
        {
            if (string.IsNullOrWhiteSpace(VoloCorrente.Codice)) return;
            if (VoloCorrente.IdAeroporto.IsNullOrZero()) return;
            if (VoloCorrente.CoachOraInizio.IsNullOrZero()) return;

            Voli voloold = new Voli();
            if (VoloCorrente.Id != 0) Libreria.TabellaParametri.LetturaTabella<Voli>(VoloCorrente.Id, voloold);

            if (!Libreria.TabellaParametri.AggiornaTabella<Voli>(VoloCorrente, "VPT")) return;

            if (voloold.Id != 0)
            {
                if (VoloCorrente.CoachOraInizio != voloold.CoachOraInizio)
                {

                    if (LibreriaHotel.DataAccess.LibreriaHotelProvider.EsistePrenotazioneVolo(VoloCorrente.Id, VoloCorrente.Tipo))
                    {

                        if (MessageBox.Show("Vuoi aggiornare l'ora di " + (VoloCorrente.Tipo == "A" ? "arrivo" : "partenza") + " delle prenotazioni associate?",
                            InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                        {

                            LibreriaHotel.DataAccess.LibreriaHotelProvider.AggiornaOrarioVoliPrenotazioni(VoloCorrente.Id, VoloCorrente.Tipo, VoloCorrente.CoachOraInizio);

                        }

                    }





                }
            }




            swModificabile = false;
            VoloCorrente = null;
            LeggiVoli();
        }
        /// <summary>
        /// Same flow as CancellaAeroporto: default No, no table call for Id 0, then edit state is
        /// cleared and flights are re-read.
        /// </summary>
        internal void CancellaVolo()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'elemento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (VoloCorrente.Id != 0)
                if (!Libreria.TabellaParametri.CancellaTabella(VoloCorrente.Id)) return;

            swModificabile = false;
            VoloCorrente = null;
            LeggiVoli();
        }



        



    }
}
