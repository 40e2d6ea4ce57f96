/*
 * Keeps twelve values for one record in private fields: eight strings, two nullable booleans and
 * two nullable dates. Each value is exposed through a public property whose setter stores the
 * value and then calls the inherited OnPropertyChanged with that property's own name, so bound
 * listeners can refresh. No setter validates, trims or compares its input, so a notification
 * follows every assignment, including null or an unchanged value.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Main;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Derives from ZENRELORModel, which supplies the OnPropertyChanged method that every setter
    /// here calls.
    /// </summary>
    public class DatiDistacco : ZENRELORModel
    {
        /// <summary>
        /// Backing fields are read and written only through the matching properties below, so
        /// writing one of them directly would skip the change notification.
        /// </summary>
        private string denominazionedistacco;
        private string codicefiscaledistacco;
        /// <summary>
        /// Nullable so that null can stand for a value not yet set, kept apart from an explicit
        /// false.
        /// </summary>
        private Nullable<bool> distaccoparziale;
        private Nullable<bool> distaccoestero;
        /// <summary>
        /// The start and end dates are stored independently, and nothing in this class orders one
        /// against the other or requires both to be present.
        /// </summary>
        private Nullable<DateTime> datainiziodistacco;
        private Nullable<DateTime> datafinedistacco;
        private string patinaildistaccatario;
        private string comunedistaccatario;
        private string indirizzodistaccatario;
        private string capdistaccatario;
        private string emaildistaccatario;
        private string settoredistaccatario;



        public string DenominazioneDistacco
        {
            get
            {
                return this.denominazionedistacco;
            }
            set
            {
                
                this.denominazionedistacco = value;
                // The literal must match the property name exactly, so renaming the property
                // without updating this string leaves the notification pointing at a name no
                // binding listens for.
                OnPropertyChanged("DenominazioneDistacco");
            }
        }
        public string CodiceFiscaleDistacco
        {
            get
            {
                return this.codicefiscaledistacco;
            }
            set
            {
                this.codicefiscaledistacco = value;
                OnPropertyChanged("CodiceFiscaleDistacco");
            }
        }
        public Nullable<bool> DistaccoParziale
        {
            get
            {
                return this.distaccoparziale;
            }
            set
            {
                // The value is stored as given, so null here resets the flag to its unset state
                // and still raises the notification.
                this.distaccoparziale = value;
                OnPropertyChanged("DistaccoParziale");
            }
        }
        public Nullable<bool> DistaccoEstero
        {
            get
            {
                return this.distaccoestero;
            }
            set
            {
                this.distaccoestero = value;
                OnPropertyChanged("DistaccoEstero");
            }
        }
        public Nullable<DateTime> DataInizioDistacco
        {
            get
            {
                return this.datainiziodistacco;
            }
            set
            {
                this.datainiziodistacco = value;
                OnPropertyChanged("DataInizioDistacco");
            }
        }
        public Nullable<DateTime> DataFineDistacco
        {
            get
            {
                return this.datafinedistacco;
            }
            set
            {
                this.datafinedistacco = value;
                OnPropertyChanged("DataFineDistacco");
            }
        }
        public string PatInailDistaccatario
        {
            get
            {
                return this.patinaildistaccatario;
            }
            set
            {
                // The string is stored unchanged, with no format or length check, before
                // notifying.
                this.patinaildistaccatario = value;
                OnPropertyChanged("PatInailDistaccatario");
            }
        }
        public string ComuneDistaccatario
        {
            get
            {
                return this.comunedistaccatario;
            }
            set
            {
                this.comunedistaccatario = value;
                OnPropertyChanged("ComuneDistaccatario");
            }
        }
        public string IndirizzoDistaccatario
        {
            get
            {
                return this.indirizzodistaccatario;
            }
            set
            {
                this.indirizzodistaccatario = value;
                OnPropertyChanged("IndirizzoDistaccatario");
            }
        }
        public string CapDistaccatario
        {
            get
            {
                return this.capdistaccatario;
            }
            set
            {
                this.capdistaccatario = value;
                OnPropertyChanged("CapDistaccatario");
            }
        }
        public string EmailDistaccatario
        {
            get
            {
                return this.emaildistaccatario;
            }
            set
            {
                this.emaildistaccatario = value;
                OnPropertyChanged("EmailDistaccatario");
            }
        }
        public string SettoreDistaccatario
        {
            get
            {
                return this.settoredistaccatario;
            }
            set
            {
                this.settoredistaccatario = value;
                // Same store-then-notify order as every other setter, so listeners always read the
                // new value when they react.
                OnPropertyChanged("SettoreDistaccatario");
            }
        }
    }
}
