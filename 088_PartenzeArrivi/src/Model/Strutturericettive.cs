/*
 * Accommodation structure record whose twelve properties each store a value and then notify
 * through the inherited OnPropertyChanged. The view model loads a list of these for its structure
 * selector and preselects the first one. The selected record's Descrizione goes into the first
 * report header line, its Id goes to the flight query, and the whole object goes to GetDatiStampa.
 */
using System;
using Libreria;

namespace PartenzeArrivi.Model
{
    public class Strutturericettive:ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda and IdAttivita are nullable, so a structure may carry no value for them at
        /// all. CodiceAzienda and CodiceAttivita below are plain ints and read 0 when unset.
        /// </summary>
        private Nullable<short> idazienda;
        private Nullable<int> idattivita;
        private string comunesede;
        private int codiceazienda;
        private int codiceattivita;
        private string provinciasede;
        private string codiceinvioistat;
        private string indirizzosede;
        /// <summary>
        /// Id is the only member StampaVoli passes to GetDatiVoli, whereas StampaDati passes the
        /// whole object.
        /// </summary>
        public  int Id
        {
            get
            {
                return id;
            }
            set
            {
                id=value;
                OnPropertyChanged("Id");
            }
        }
        /// <summary>
        /// Descrizione is appended to "Struttura ricettiva " in the report header, so a null value
        /// leaves just that prefix.
        /// </summary>
        public  string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione=value;
                OnPropertyChanged("Descrizione");
            }
        }
        public  string TipoEsercizio
        {
            get
            {
                return tipoesercizio;
            }
            set
            {
                tipoesercizio=value;
                OnPropertyChanged("TipoEsercizio");
            }
        }
        public  string Categoria
        {
            get
            {
                return categoria;
            }
            set
            {
                categoria=value;
                OnPropertyChanged("Categoria");
            }
        }
        /// <summary>
        /// Nullable&lt;short&gt; accepts null as well as numbers, so readers should check HasValue
        /// before using .Value, which throws on null.
        /// </summary>
        public  Nullable<short> IdAzienda
        {
            get
            {
                return idazienda;
            }
            set
            {
                idazienda=value;
                OnPropertyChanged("IdAzienda");
            }
        }
        public  Nullable<int> IdAttivita
        {
            get
            {
                return idattivita;
            }
            set
            {
                idattivita=value;
                OnPropertyChanged("IdAttivita");
            }
        }
        /// <summary>
        /// ComuneSede, ProvinciaSede and IndirizzoSede are independent strings with no validation
        /// in this class.
        /// </summary>
        public  string ComuneSede
        {
            get
            {
                return comunesede;
            }
            set
            {
                comunesede=value;
                OnPropertyChanged("ComuneSede");
            }
        }
        public  int CodiceAzienda
        {
            get
            {
                return codiceazienda;
            }
            set
            {
                codiceazienda=value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
        public  int CodiceAttivita
        {
            get
            {
                return codiceattivita;
            }
            set
            {
                codiceattivita=value;
                OnPropertyChanged("CodiceAttivita");
            }
        }
        public  string ProvinciaSede
        {
            get
            {
                return provinciasede;
            }
            set
            {
                provinciasede=value;
                OnPropertyChanged("ProvinciaSede");
            }
        }
        /// <summary>
        /// Being a string, CodiceInvioIstat keeps leading zeros and letters exactly as assigned.
        /// </summary>
        public  string CodiceInvioIstat
        {
            get
            {
                return codiceinvioistat;
            }
            set
            {
                codiceinvioistat=value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }
        public  string IndirizzoSede
        {
            get
            {
                return indirizzosede;
            }
            set
            {
                indirizzosede=value;
                OnPropertyChanged("IndirizzoSede");
            }
        }
    }
}
