/*
 * Links a facility to an exemption both by code and by holding the Esenzionitassasoggiorno object
 * itself. Each setter stores the value and calls the base OnPropertyChanged with the property
 * name.
 */
using System;

namespace SchedeNotifica.Model
{
    public class Struttureesenzionitassa : Libreria.ZENRELORModel
    {
        private Int32 id;
        private Int32 idstrutturaricettiva;
        private String codice;
        private LibreriaHotel.Model.Esenzionitassasoggiorno esenzione;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        public Int32 IdStrutturaRicettiva
        {
            get { return idstrutturaricettiva; }
            set
            {
                idstrutturaricettiva = value;
                base.OnPropertyChanged("IdStrutturaRicettiva");
            }
        }

        public String Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                base.OnPropertyChanged("Codice");
            }
        }

        /// <summary>
        /// Setting Esenzione does not update Codice, so the code and the object are assigned
        /// separately and never checked against each other.
        /// </summary>
        public LibreriaHotel.Model.Esenzionitassasoggiorno Esenzione
        {
            get { return esenzione; }
            set
            {
                esenzione = value;
                base.OnPropertyChanged("Esenzione");
            }
        }
    }
}
