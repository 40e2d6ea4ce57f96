/*
 * Links an accommodation property to a tourist-tax exemption by code, keeping both plain ids and
 * the full exemption object. It is a Serializable bindable record in which each setter passes its
 * property name to OnPropertyChanged. It has no validation.
 */
using Libreria;
using LibreriaHotel.Model;
using System;

namespace Prenotazioni.Model
{
    [Serializable]
    public class Struttureesenzionitassa : ZENRELORModel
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

        private int idstrutturaricettiva;
        /// <summary>
        /// A plain int, so an unassigned property id reads as 0.
        /// </summary>
        public int IdStrutturaRicettiva
        {
            get
            {
                return idstrutturaricettiva;
            }

            set
            {
                idstrutturaricettiva = value;
                OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        private string codice;
        /// <summary>
        /// Nothing here keeps Codice in step with the Esenzione object; each is set on its own.
        /// </summary>
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Holds the full exemption record alongside the plain ids, so a view can show bridator details
        /// without another lookup.
        /// </summary>
        private Esenzionitassasoggiorno esenzione;
        public Esenzionitassasoggiorno Esenzione
        {
            get
            {
                return esenzione;
            }

            set
            {
                esenzione = value;
                OnPropertyChanged("Esenzione");
            }
        }



    }
}
