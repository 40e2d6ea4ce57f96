/*
 * Extends the Anagrafica record with arrival, departure and birth dates, a residence place,
 * province and country, a room string, a type string and a selection flag. Each setter stores the
 * value and then raises OnPropertyChanged with the property's name, so bound views refresh on
 * every assignment. This happens even when the new value equals the old one, because no setter
 * compares the two.
 */
using System;
using Libreria;
using GestioneAnagrafica.Model;

namespace ChiusuraGiornaliera.Model
{
    public class AnagraficaEmail:Anagrafica
    {
        /// <summary>
        /// Nullable, so null means no arrival date is known, which is distinct from
        /// DateTime.MinValue. Readers must test HasValue before using .Value, which throws on null.
        /// </summary>
        private DateTime? dataarrivo;
        public DateTime? DataArrivo
        {
            get { return dataarrivo; }
            set
            {
                dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }
        /// <summary>
        /// Same null rule as DataArrivo. Nothing here checks that departure falls on or after
        /// arrival, so a reversed pair is stored as given.
        /// </summary>
        private DateTime? datapartenza;
        public DateTime? DataPartenza
        {
            get { return datapartenza; }
            set
            {
                datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }
        private string luogoresidenza;
        public string LuogoResidenza
        {
            get { return luogoresidenza; }
            set
            {
                luogoresidenza = value;
                OnPropertyChanged("LuogoResidenza");
            }
        }
        private string provinciaresidenza;
        public string ProvinciaResidenza
        {
            get { return provinciaresidenza; }
            set
            {
                provinciaresidenza = value;
                OnPropertyChanged("ProvinciaResidenza");
            }
        }
        private string statoresidenza;
        public string StatoResidenza
        {
            get { return statoresidenza; }
            set
            {
                statoresidenza = value;
                OnPropertyChanged("StatoResidenza");
            }
        }
        /// <summary>
        /// A plain bool, so it starts false on a new instance and is never null.
        /// </summary>
        private bool swselezionato;
        public bool swSelezionato
        {
            get { return swselezionato; }
            set
            {
                swselezionato = value;
                OnPropertyChanged("swSelezionato");
            }
        }
        private DateTime? datanascita;
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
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
         private string tipologia;
        public string Tipologia
        {
            get { return tipologia; }
            set
            {
                tipologia = value;
                OnPropertyChanged("Tipologia");
            }
        }

    }
}
