/*
 * Carries the fields of a single hotel cash document: structure name, document date, number and
 * suffix, heading, room, one description and amount pair, place and a charge card code. Each
 * setter stores the value and calls the inherited OnPropertyChanged with the property name, even
 * when the value is unchanged. There is no validation or cross-field logic, and no collection of
 * lines.
 */
using Libreria;
using System;

namespace LibreriaModelStampe.Model
{
    public class CassaHotel : ZENRELORModel
    {
        /// <summary>
        /// Plain bool starting false; the class never reads it, so any effect it has comes from
        /// whatever binds it.
        /// </summary>
        private bool swfinestra;
        public bool swFinestra
        {
            get { return swfinestra; }
            set
            {
                swfinestra = value;
                OnPropertyChanged("swFinestra");
            }
        }

        private string nomestruttura;
        public string NomeStruttura
        {
            get { return nomestruttura; }
            set
            {
                nomestruttura = value;
                OnPropertyChanged("NomeStruttura");
            }
        }

        /// <summary>
        /// A DateTime, not a string as in Schedearrivo, and not nullable: until it is assigned it
        /// holds DateTime.MinValue, which a print would show as a real date.
        /// </summary>
        private DateTime datadocumento;
        public DateTime DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// Int defaulting to 0; Suffisso is kept separately rather than joined to it, so any
        /// combined number is formed by the consumer.
        /// </summary>
        private int numerodocumento;
        public int NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        private string suffisso;
        public string Suffisso
        {
            get { return suffisso; }
            set
            {
                suffisso = value;
                OnPropertyChanged("Suffisso");
            }
        }

        private string intestazionedocumento;
        public string IntestazioneDocumento
        {
            get { return intestazionedocumento; }
            set
            {
                intestazionedocumento = value;
                OnPropertyChanged("IntestazioneDocumento");
            }
        }

        private string camera;
        public string Camera
        {
            get { return camera; }
            set
            {
                camera = value;
                OnPropertyChanged("Camera");
            }
        }

        private string descrizione01;
        public string Descrizione01
        {
            get { return descrizione01; }
            set
            {
                descrizione01 = value;
                OnPropertyChanged("Descrizione01");
            }
        }

        /// <summary>
        /// Nullable amount paired by its 01 suffix with Descrizione01; null means no amount and is
        /// kept distinct from 0.
        /// </summary>
        private decimal? importo01;
        public decimal? Importo01
        {
            get { return importo01; }
            set
            {
                importo01 = value;
                OnPropertyChanged("Importo01");
            }
        }

        private string luogodocumento;
        public string LuogoDocumento
        {
            get { return luogodocumento; }
            set
            {
                luogodocumento = value;
                OnPropertyChanged("LuogoDocumento");
            }
        }

        private string codicecartaaddebito;
        public string CodiceCartaAddebito
        {
            get { return codicecartaaddebito; }
            set
            {
                codicecartaaddebito = value;
                OnPropertyChanged("CodiceCartaAddebito");
            }
        }
    }
}
