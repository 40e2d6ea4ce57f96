/*
 * Records one saved change to a booking: the booking id, when and by whom it was made, a note, an
 * optional period, the serialized booking text and an optional sequence number. It is a bindable
 * record in which each setter passes the property name to OnPropertyChanged. It is marked
 * Serializable and has no validation.
 */
using Libreria;
using LibreriaHotel.Model;
using System;

namespace Prenotazioni.Model
{
    /// <summary>
    /// Serializable applies to the private fields, so serializers that honour the attribute work on
    /// field names; renaming a field can break data written earlier.
    /// </summary>
    [Serializable]
    public class Storicoprenotazioni : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int idprentotazione;
        /// <summary>
        /// The property name is used as it stands in the notified string, so the two must change
        /// together.
        /// </summary>
        public int IdPrentotazione
        {
            get
            {
                return idprentotazione;
            }

            set
            {
                idprentotazione = value;
                OnPropertyChanged("IdPrentotazione");
            }
        }

        private DateTime datamodifica;
        /// <summary>
        /// Unlike DataInizio and Datafine, this date is not nullable, so an unset value reads as
        /// DateTime.MinValue.
        /// </summary>
        public DateTime DataModifica
        {
            get
            {
                return datamodifica;
            }

            set
            {
                datamodifica = value;
                OnPropertyChanged("DataModifica");
            }
        }

        private string utente;
        /// <summary>
        /// Limited to 20 only by the attribute; the setter stores any string.
        /// </summary>
        [LunghezzaMax(20)]
        public string Utente
        {
            get
            {
                return utente;
            }

            set
            {
                utente = value;
                OnPropertyChanged("Utente");
            }
        }

        private string annotazioni;
        /// <summary>
        /// Also limited to 20 only by the attribute, like Utente.
        /// </summary>
        [LunghezzaMax(20)]
        public string Annotazioni
        {
            get
            {
                return annotazioni;
            }

            set
            {
                annotazioni = value;
                OnPropertyChanged("Annotazioni");
            }
        }

        private DateTime? datainizio;
        /// <summary>
        /// Both period dates are optional, and nothing here checks their order.
        /// </summary>
        public DateTime? DataInizio
        {
            get
            {
                return datainizio;
            }

            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime? datafine;
        public DateTime? Datafine
        {
            get
            {
                return datafine;
            }

            set
            {
                datafine = value;
                // The notified name must match the property name exactly, including bridator lower-case
                // "f", or bindings will not refresh.
                OnPropertyChanged("Datafine");
            }
        }

        /// <summary>
        /// Serialized booking data as text; nothing here checks bridator size or format.
        /// </summary>
        private string filejson;
        public string FileJson
        {
            get
            {
                return filejson;
            }

            set
            {
                filejson = value;
                OnPropertyChanged("FileJson");
            }
        }

        private int? progressivo;
        /// <summary>
        /// Nullable, so a history row can exist without a sequence number.
        /// </summary>
        public int? Progressivo
        {
            get
            {
                return progressivo;
            }

            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
    }

}
