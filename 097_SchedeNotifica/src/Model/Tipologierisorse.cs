/*
 * Holds one resource-type record as bindable properties: type, code, description, bed count,
 * linked service, an external id, and several flags. Each setter stores the value and calls the
 * base OnPropertyChanged with the property's name. There is no validation.
 */
using System;

namespace SchedeNotifica.Model
{
    //Anagrafica delle tipologie di una risorsa
    public class Tipologierisorse : Libreria.ZENRELORModel
    {
        private Int32 id;
        private String tipo;
        private String codice;
        private String descrizione;
        /// <summary>
        /// Int16? limits NumeroLetti to −32768–32767, with null for not set; negative counts are
        /// not rejected.
        /// </summary>
        private Int16? numeroletti;
        private Boolean? swoverbooking;
        /// <summary>
        /// IdServizi and IdCtrHotel are nullable, so an absent link is null; nothing here checks
        /// their values.
        /// </summary>
        private Int32? idservizi;
        private Int32? idctrhotel;
        private Boolean? swstampalibroscarico;
        /// <summary>
        /// The only non-nullable flag, so swCodiceTipo defaults to false while the other sw flags
        /// default to null.
        /// </summary>
        private Boolean swcodicetipo;
        private Boolean? swobsoleto;

        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        public String Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                base.OnPropertyChanged("Tipo");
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

        public String Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                base.OnPropertyChanged("Descrizione");
            }
        }
        public Int16? NumeroLetti
        {
            get { return numeroletti; }
            set
            {
                numeroletti = value;
                base.OnPropertyChanged("NumeroLetti");
            }
        }

        public Boolean? swOverbooking
        {
            get { return swoverbooking; }
            set
            {
                swoverbooking = value;
                base.OnPropertyChanged("swOverbooking");
            }
        }

        public Int32? IdServizi
        {
            get { return idservizi; }
            set
            {
                idservizi = value;
                base.OnPropertyChanged("IdServizi");
            }
        }

        public Int32? IdCtrHotel
        {
            get { return idctrhotel; }
            set
            {
                idctrhotel = value;
                base.OnPropertyChanged("IdCtrHotel");
            }
        }

        public Boolean? swStampaLibroScarico
        {
            get { return swstampalibroscarico; }
            set
            {
                swstampalibroscarico = value;
                base.OnPropertyChanged("swStampaLibroScarico");
            }
        }

        public Boolean swCodiceTipo
        {
            get { return swcodicetipo; }
            set
            {
                swcodicetipo = value;
                base.OnPropertyChanged("swCodiceTipo");
            }
        }
        public Boolean? swObsoleto
        {
            get { return swobsoleto; }
            set
            {
                swobsoleto = value;
                base.OnPropertyChanged("swObsoleto");
            }
        }
    }
}
