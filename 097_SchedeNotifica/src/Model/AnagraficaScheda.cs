/*
 * Holds one person's registry data for a form: name, birth date and place, residence place and a
 * day count. Each property's setter stores the value and calls the base OnPropertyChanged with the
 * property's name. There is no validation, so every field may stay null or zero.
 */
using System;

namespace SchedeNotifica.Model
{
    public class AnagraficaScheda : Libreria.ZENRELORModel
    {
        private Int32 id;
        public Int32 Id
        {
            get { return id; }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// The property is named RagionprineVane, and the string passed to OnPropertyChanged must
        /// match it exactly for bindings to see the change.
        /// </summary>
        private String ragionprinevane;
        public String RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                base.OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Nullable, so an unknown birth date stays null instead of DateTime.MinValue.
        /// </summary>
        private DateTime? datanascita;
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                base.OnPropertyChanged("DataNascita");
            }
        }

        /// <summary>
        /// Birth place is held twice, as a code and as text, and the two setters are independent,
        /// so nothing keeps them in agreement; the same holds for residence below.
        /// </summary>
        private String codiceluogonascita;
        public String CodiceLuogoNascita
        {
            get { return codiceluogonascita; }
            set
            {
                codiceluogonascita = value;
                base.OnPropertyChanged("CodiceLuogoNascita");
            }
        }

        private String luogonascita;
        public String LuogoNascita
        {
            get { return luogonascita; }
            set
            {
                luogonascita = value;
                base.OnPropertyChanged("LuogoNascita");
            }
        }

        private String codiceluogoresidenza;
        public String CodiceLuogoResidenza
        {
            get { return codiceluogoresidenza; }
            set
            {
                codiceluogoresidenza = value;
                base.OnPropertyChanged("CodiceLuogoResidenza");
            }
        }

        private String luogoresidenza;
        public String LuogoResidenza
        {
            get { return luogoresidenza; }
            set
            {
                luogoresidenza = value;
                base.OnPropertyChanged("LuogoResidenza");
            }
        }

        /// <summary>
        /// Plain Int32 with no range check, so 0 and negative values are accepted.
        /// </summary>
        private Int32 giorni;
        public Int32 Giorni
        {
            get { return giorni; }
            set
            {
                giorni = value;
                base.OnPropertyChanged("Giorni");
            }
        }
    }
}
