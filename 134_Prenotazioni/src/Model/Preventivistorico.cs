/*
 * Records one history entry for the record identified by IdPreventivi: an entry type, a contact
 * type and its description, when the entry was registered, the user, and a state before and after.
 * Each setter stores the value and then raises OnPropertyChanged with the matching property name.
 */
using System;
using System.Data.Common;
using Libreria;
using GestioneAnagrafica.Model;
namespace Prenotazioni.Model
{
    public class Preventivistorico : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idpreventivi;

        public int IdPreventivi
        {
            get { return idpreventivi; }
            set { idpreventivi = value; OnPropertyChanged("IdPreventivi"); }
        }

        private string tipo;

        /// <summary>
        /// Tipo and TipoContatto are both marked LunghezzaMax(1), while DescrizioneContatto is
        /// marked 999 and Utente 20.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private string tipocontatto;

        [LunghezzaMax(1)]
        public string TipoContatto
        {
            get { return tipocontatto; }
            set { tipocontatto = value; OnPropertyChanged("TipoContatto"); }
        }

        private string descrizionecontatto;

        [LunghezzaMax(999)]
        public string DescrizioneContatto
        {
            get { return descrizionecontatto; }
            set { descrizionecontatto = value; OnPropertyChanged("DescrizioneContatto"); }
        }


        private DateTime dataoraregistrazione;

        /// <summary>
        /// DataOraRegistrazione is a non-nullable DateTime, so a new instance holds
        /// DateTime.MinValue until it is set.
        /// </summary>
        public DateTime DataOraRegistrazione
        {
            get { return dataoraregistrazione; }
            set { dataoraregistrazione = value; OnPropertyChanged("DataOraRegistrazione"); }
        }

        private string utente;

        [LunghezzaMax(20)]
        public string Utente
        {
            get { return utente; }
            set { utente = value; OnPropertyChanged("Utente"); }
        }

        private string statoprecedente;

        /// <summary>
        /// The two state strings are independent of each other, and nothing in this class ties them
        /// to the Stato of PreventivoPrenotazione or checks their values.
        /// </summary>
        public string StatoPrecedente
        {
            get { return statoprecedente; }
            set { statoprecedente = value; OnPropertyChanged("StatoPrecedente"); }
        }

        private string statosuccessivo;

        public string StatoSuccessivo
        {
            get { return statosuccessivo; }
            set { statosuccessivo = value; OnPropertyChanged("StatoSuccessivo"); }
        }


        public Preventivistorico() : base()
        {
        }
    }
}
