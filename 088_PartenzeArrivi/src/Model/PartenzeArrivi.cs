/*
 * Report row for the arrivals and departures printout: a date plus 24 integer counters in three
 * guest blocks (Individuali, Gruppi, Totali), times two measures (Presenze, Camere), times four
 * columns (Arrivi, Fermata, Totale, Partenze). The class computes nothing, so every total holds
 * exactly what the filling code assigns. The view model gets a collection of these from
 * GetDatiStampa and hands it unchanged to the report window, whichever of the two layouts is
 * chosen.
 */
using System;
using Libreria;

namespace PartenzeArrivi.Model
{
    public class PartenzeArrivi : ZENRELORModel
    {
        /// <summary>
        /// As a DateTime, the date defaults to DateTime.MinValue if the filling code never sets
        /// Data.
        /// </summary>
        private DateTime data;
        /// <summary>
        /// Presence counters for individual guests. Like every int field below, they start at 0, so
        /// a column the provider leaves alone prints as zero.
        /// </summary>
        private int individualipresenzearrivi;
        private int individualipresenzefermata;
        private int individualipresenzetotale;
        private int individualipresenzepartenze;
        /// <summary>
        /// Presence counters for groups, in the same four-column order as the individual ones.
        /// </summary>
        private int gruppipresenzearrivi;
        private int gruppipresenzefermata;
        private int gruppipresenzetotale;
        private int gruppipresenzepartenze;
        /// <summary>
        /// Presence totals are separate stored fields, and no rule in this class keeps Totali equal
        /// to Individuali plus Gruppi.
        /// </summary>
        private int totalipresenzearrivi;
        private int totalipresenzefermata;
        private int totalipresenzetotale;
        private int totalipresenzepartenze;
        /// <summary>
        /// Room counters for individual guests, mirroring the presence block column by column.
        /// </summary>
        private int individualicamerearrivi;
        private int individualicamerefermata;
        private int individualicameretotale;
        private int individualicamerepartenze;
        /// <summary>
        /// Room counters for groups, in the same column order.
        /// </summary>
        private int gruppicamerearrivi;
        private int gruppicamerefermata;
        private int gruppicameretotale;
        private int gruppicamerepartenze;
        /// <summary>
        /// Room totals, stored independently like the presence totals.
        /// </summary>
        private int totalicamerearrivi;
        private int totalicamerefermata;
        private int totalicameretotale;
        private int totalicamerepartenze;

        /// <summary>
        /// Every setter raises change notification under bridator own property name; a renamed property
        /// needs bridator string changed to match.
        /// </summary>
        public DateTime Data
        {
            get
            {
                return data;
            }
            set
            {
                // The field is written before notifying, so a handler that reads Data back gets
                // the new date.
                data=value;
                OnPropertyChanged("Data");
            }
        }
        /// <summary>
        /// Setting this leaves IndividualiPresenzeTotale and TotaliPresenzeArrivi unchanged, so the
        /// code filling the row must set related counters itself.
        /// </summary>
        public  int IndividualiPresenzeArrivi
        {
            get
            {
                return individualipresenzearrivi;
            }
            set
            {
                individualipresenzearrivi=value;
                OnPropertyChanged("IndividualiPresenzeArrivi");
            }
        }
        public  int IndividualiPresenzeFermata
        {
            get
            {
                return individualipresenzefermata;
            }
            set
            {
                individualipresenzefermata=value;
                OnPropertyChanged("IndividualiPresenzeFermata");
            }
        }
        /// <summary>
        /// Totale is its own stored column, not a sum or difference of Arrivi, Fermata and Partenze
        /// computed here.
        /// </summary>
        public  int IndividualiPresenzeTotale
        {
            get
            {
                return individualipresenzetotale;
            }
            set
            {
                individualipresenzetotale=value;
                OnPropertyChanged("IndividualiPresenzeTotale");
            }
        }
        public  int IndividualiPresenzePartenze
        {
            get
            {
                return individualipresenzepartenze;
            }
            set
            {
                individualipresenzepartenze=value;
                OnPropertyChanged("IndividualiPresenzePartenze");
            }
        }
        /// <summary>
        /// Group presence properties repeat the store-then-notify pattern, and each string passed
        /// to OnPropertyChanged is the exact property name.
        /// </summary>
        public  int GruppiPresenzeArrivi
        {
            get
            {
                return gruppipresenzearrivi;
            }
            set
            {
                gruppipresenzearrivi=value;
                OnPropertyChanged("GruppiPresenzeArrivi");
            }
        }
        public  int GruppiPresenzeFermata
        {
            get
            {
                return gruppipresenzefermata;
            }
            set
            {
                gruppipresenzefermata=value;
                OnPropertyChanged("GruppiPresenzeFermata");
            }
        }
        public  int GruppiPresenzeTotale
        {
            get
            {
                return gruppipresenzetotale;
            }
            set
            {
                gruppipresenzetotale=value;
                OnPropertyChanged("GruppiPresenzeTotale");
            }
        }
        public  int GruppiPresenzePartenze
        {
            get
            {
                return gruppipresenzepartenze;
            }
            set
            {
                gruppipresenzepartenze=value;
                OnPropertyChanged("GruppiPresenzePartenze");
            }
        }
        /// <summary>
        /// Totals need explicit assignment. With IndividualiPresenzeArrivi 3 and
        /// GruppiPresenzeArrivi 5, TotaliPresenzeArrivi keeps its old value until something sets it
        /// to 8.
        /// </summary>
        public  int TotaliPresenzeArrivi
        {
            get
            {
                return totalipresenzearrivi;
            }
            set
            {
                totalipresenzearrivi=value;
                OnPropertyChanged("TotaliPresenzeArrivi");
            }
        }
        /// <summary>
        /// Fermata counters exist on every row, whether swStampaFermata later selects
        /// PartenzeArrivi.rdlc or PartenzeArriviFermata.rdlc for printing.
        /// </summary>
        public  int TotaliPresenzeFermata
        {
            get
            {
                return totalipresenzefermata;
            }
            set
            {
                totalipresenzefermata=value;
                OnPropertyChanged("TotaliPresenzeFermata");
            }
        }
        public  int TotaliPresenzeTotale
        {
            get
            {
                return totalipresenzetotale;
            }
            set
            {
                totalipresenzetotale=value;
                OnPropertyChanged("TotaliPresenzeTotale");
            }
        }
        public  int TotaliPresenzePartenze
        {
            get
            {
                return totalipresenzepartenze;
            }
            set
            {
                totalipresenzepartenze=value;
                OnPropertyChanged("TotaliPresenzePartenze");
            }
        }
        /// <summary>
        /// The Camere block starts here, with the same three-by-four layout as the Presenze block
        /// but counting rooms instead of presences.
        /// </summary>
        public  int IndividualiCamereArrivi
        {
            get
            {
                return individualicamerearrivi;
            }
            set
            {
                individualicamerearrivi=value;
                OnPropertyChanged("IndividualiCamereArrivi");
            }
        }
        public  int IndividualiCamereFermata
        {
            get
            {
                return individualicamerefermata;
            }
            set
            {
                individualicamerefermata=value;
                OnPropertyChanged("IndividualiCamereFermata");
            }
        }
        /// <summary>
        /// The room Totale for individuals is stored like the presence one and needs its own
        /// assignment.
        /// </summary>
        public  int IndividualiCamereTotale
        {
            get
            {
                return individualicameretotale;
            }
            set
            {
                individualicameretotale=value;
                OnPropertyChanged("IndividualiCamereTotale");
            }
        }
        public  int IndividualiCamerePartenze
        {
            get
            {
                return individualicamerepartenze;
            }
            set
            {
                individualicamerepartenze=value;
                OnPropertyChanged("IndividualiCamerePartenze");
            }
        }
        /// <summary>
        /// Group room counters, in the same column order as the individual room counters above.
        /// </summary>
        public  int GruppiCamereArrivi
        {
            get
            {
                return gruppicamerearrivi;
            }
            set
            {
                gruppicamerearrivi=value;
                OnPropertyChanged("GruppiCamereArrivi");
            }
        }
        public  int GruppiCamereFermata
        {
            get
            {
                return gruppicamerefermata;
            }
            set
            {
                gruppicamerefermata=value;
                OnPropertyChanged("GruppiCamereFermata");
            }
        }
        public  int GruppiCamereTotale
        {
            get
            {
                return gruppicameretotale;
            }
            set
            {
                gruppicameretotale=value;
                OnPropertyChanged("GruppiCamereTotale");
            }
        }
        public  int GruppiCamerePartenze
        {
            get
            {
                return gruppicamerepartenze;
            }
            set
            {
                gruppicamerepartenze=value;
                OnPropertyChanged("GruppiCamerePartenze");
            }
        }
        /// <summary>
        /// Room totals per column, with no link kept to the individual and group room values.
        /// </summary>
        public  int TotaliCamereArrivi
        {
            get
            {
                return totalicamerearrivi;
            }
            set
            {
                totalicamerearrivi=value;
                OnPropertyChanged("TotaliCamereArrivi");
            }
        }
        public  int TotaliCamereFermata
        {
            get
            {
                return totalicamerefermata;
            }
            set
            {
                totalicamerefermata=value;
                OnPropertyChanged("TotaliCamereFermata");
            }
        }
        public  int TotaliCamereTotale
        {
            get
            {
                return totalicameretotale;
            }
            set
            {
                totalicameretotale=value;
                OnPropertyChanged("TotaliCamereTotale");
            }
        }
        /// <summary>
        /// Adding a new counter takes a field, a property and a matching name string, following the
        /// pattern of this last pair.
        /// </summary>
        public  int TotaliCamerePartenze
        {
            get
            {
                return totalicamerepartenze;
            }
            set
            {
                totalicamerepartenze=value;
                OnPropertyChanged("TotaliCamerePartenze");
            }
        }



    }
}
