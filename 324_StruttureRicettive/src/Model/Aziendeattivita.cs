/*
 * Holds one company activity record as a bindable model. Every property pairs with a private
 * backing field. Each setter stores the incoming value and then raises OnPropertyChanged with the
 * property's own name. Some string properties carry a LunghezzaMax attribute and some integer
 * properties carry a CifreIntere attribute, each with a numeric argument. The IDataErrorInfo
 * members return no message for the object or for any column, and each column lookup also sets the
 * inherited IsValid flag to true.
 */
using System;
using System.ComponentModel;
using Libreria;

namespace StruttureRicettive.Model
{
    /// <summary>
    /// Company activity record. It is used here as the choices for a facility's IdAttivita, matched
    /// on Id. Bridator validation never reports an error.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each backing field is read only by its own property's getter and written only by that
        /// property's setter, which then raises the change notification. Assigning one of these
        /// fields directly from inside the class would change the value without notifying any
        /// binding.
        /// </summary>
        private int id;
        /// <summary>
        /// Stored as a short, so it holds values from -32768 to 32767. Assigning a larger int needs
        /// an explicit cast, which wraps in an unchecked context: for example, 40000 becomes 40000
        /// - 65536 = -25536.
        /// </summary>
        private short idaziende;
        /// <summary>
        /// A byte holds 0 to 255. An unchecked cast from int wraps, so 256 becomes 0 and 300
        /// becomes 44.
        /// </summary>
        private byte codice;
        private string descrizione;
        /// <summary>
        /// Nullable dates let a record have no start date at all, which is distinct from
        /// DateTime.MinValue. Code that reads the value must check HasValue first.
        /// </summary>
        private Nullable<System.DateTime> datainizioattivita;
        private Nullable<System.DateTime> datafineattivita;
        private Nullable<int> atecofin2004;
        private string descrizioneattivita;
        private Nullable<int> atecofin2007;
        private string descrizioneattivita2007;
        private Nullable<int> idufficioiva;
        /// <summary>
        /// The sw flags are three-state: true, false or null. A test such as swAnticipoInfortunio
        /// == true treats null the same as false, while .Value throws when the flag is null.
        /// </summary>
        private Nullable<bool> swanticipoinfortunio;
        private Nullable<bool> swarrotondamento;
        private Nullable<bool> swintegrazionemalattia;
        private Nullable<bool> swstampaferie;
        private Nullable<int> tab1modap1;
        private Nullable<int> tab2modap1;
        private Nullable<bool> swcalcoloratei;
        private Nullable<bool> swnoststudiocedolino;
        /// <summary>
        /// String fields start as null, not as an empty string, until something assigns them.
        /// </summary>
        private string laserautorizzazione;
        private Nullable<System.DateTime> laserautodata;
        private string lasersede;
        private Nullable<int> lasernumeratore;
        private Nullable<System.DateTime> dataconferimento;
        private string inailindicpat;
        private Nullable<int> entibilateralisigla;
        private Nullable<int> unitarls;
        private Nullable<bool> swanft4;
        private Nullable<int> idsede;
        private Nullable<int> cespitigruppo;
        private Nullable<int> cespitispecie;
        private Nullable<int> giornopatrono;
        private Nullable<int> provinciasede;
        private string tipopaghe;

        /// <summary>
        /// StruttureRicettiveVVM.CaricaAttivita compares this Id with a facility's IdAttivita. When
        /// no loaded record has a matching Id, that method clears the facility's IdAttivita to
        /// null.
        /// </summary>
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                // The notification is raised on every assignment, including when the new value
                // equals the old one, because the setter does not compare the two values.
                OnPropertyChanged(nameof(Id));
            }
        }
        public short IdAziende
        {
            get
            {
                return idaziende;
            }
            set
            {
                idaziende = value;
                OnPropertyChanged(nameof(IdAziende));
            }
        }
        public byte Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged(nameof(Codice));
            }
        }

        /// <summary>
        /// The setter stores a string of any length without trimming it. The LunghezzaMax(50)
        /// argument is the only length information attached to this property in this class.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
        /// <summary>
        /// The setters do not compare this date with DataFineAttivita, so an end date earlier than
        /// the start date is accepted and stored as is.
        /// </summary>
        public Nullable<System.DateTime> DataInizioAttivita
        {
            get
            {
                return datainizioattivita;
            }
            set
            {
                datainizioattivita = value;
                OnPropertyChanged(nameof(DataInizioAttivita));
            }
        }
        public Nullable<System.DateTime> DataFineAttivita
        {
            get
            {
                return datafineattivita;
            }
            set
            {
                datafineattivita = value;
                OnPropertyChanged(nameof(DataFineAttivita));
            }
        }
        public Nullable<int> Atecofin2004
        {
            get
            {
                return atecofin2004;
            }
            set
            {
                atecofin2004 = value;
                OnPropertyChanged(nameof(Atecofin2004));
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneAttivita
        {
            get
            {
                return descrizioneattivita;
            }
            set
            {
                descrizioneattivita = value;
                OnPropertyChanged(nameof(DescrizioneAttivita));
            }
        }
        public Nullable<int> Atecofin2007
        {
            get
            {
                return atecofin2007;
            }
            set
            {
                atecofin2007 = value;
                OnPropertyChanged(nameof(Atecofin2007));
            }
        }

        [LunghezzaMax(50)]
        public string DescrizioneAttivita2007
        {
            get
            {
                return descrizioneattivita2007;
            }
            set
            {
                descrizioneattivita2007 = value;
                OnPropertyChanged(nameof(DescrizioneAttivita2007));
            }
        }
        public Nullable<int> IdUfficioIva
        {
            get
            { 
                return idufficioiva;
            }
            set
            {
                idufficioiva = value;
                OnPropertyChanged(nameof(IdUfficioIva));
            }
        }
        public Nullable<bool> swAnticipoInfortunio
        {
            get
            {
                return swanticipoinfortunio;
            }
            set
            {
                swanticipoinfortunio = value;
                OnPropertyChanged(nameof(swAnticipoInfortunio));
            }
        }
        public Nullable<bool> swArrotondamento
        {
            get
            {
                return swarrotondamento;
            }
            set
            {
                swarrotondamento = value;
                OnPropertyChanged(nameof(swArrotondamento));
            }
        }
        public Nullable<bool> swIntegrazioneMalattia
        {
            get
            {
                return swintegrazionemalattia;
            }
            set
            {
                swintegrazionemalattia = value;
                OnPropertyChanged(nameof(swIntegrazioneMalattia));
            }
        }
        public Nullable<bool> swStampaFerie
        {
            get
            {
                return swstampaferie;
            }
            set
            {
                swstampaferie = value;
                OnPropertyChanged(nameof(swStampaFerie));
            }
        }

        /// <summary>
        /// The setter does no range check. A value such as 12345 is stored unchanged whatever the
        /// CifreIntere(2) argument says; only code that reads the attribute could act on it.
        /// </summary>
        [CifreIntere(2)]
        public Nullable<int> Tab1ModAP1
        {
            get
            {
                return tab1modap1;
            }
            set
            {
                tab1modap1 = value;
                OnPropertyChanged(nameof(Tab1ModAP1));
            }
        }

        [CifreIntere(3)]
        public Nullable<int> Tab2ModAP1
        {
            get
            {
                return tab2modap1;
            }
            set
            {
                tab2modap1 = value;
                OnPropertyChanged(nameof(Tab2ModAP1));
            }
        }
        public Nullable<bool> swCalcoloRatei
        {
            get
            {
                return swcalcoloratei;
            }
            set
            {
                swcalcoloratei = value;
                OnPropertyChanged(nameof(swCalcoloRatei));
            }
        }
        public Nullable<bool> swNoStStudioCedolino
        {
            get
            {
                return swnoststudiocedolino;
            }
            set
            {
                swnoststudiocedolino = value;
                OnPropertyChanged(nameof(swNoStStudioCedolino));
            }
        }

        /// <summary>
        /// As with the other length-marked strings, the setter keeps whatever is assigned. The
        /// LunghezzaMax(10) argument is the only limit declared here.
        /// </summary>
        [LunghezzaMax(10)]
        public string LaserAutorizzazione
        {
            get
            {
                return laserautorizzazione;
            }
            set
            {
                laserautorizzazione = value;
                OnPropertyChanged(nameof(LaserAutorizzazione));
            }
        }
        public Nullable<System.DateTime> LaserAutoData
        {
            get
            {
                return laserautodata;
            }
            set
            {
                laserautodata = value;
                OnPropertyChanged(nameof(LaserAutoData));
            }
        }

        [LunghezzaMax(5)]
        public string LaserSede
        {
            get
            {
                return lasersede;
            }
            set
            {
                lasersede = value;
                OnPropertyChanged(nameof(LaserSede));
            }
        }

        /// <summary>
        /// The setter stores any int, including negative values, without regard to the
        /// CifreIntere(4) argument.
        /// </summary>
        [CifreIntere(4)]
        public Nullable<int> LaserNumeratore
        {
            get
            {
                return lasernumeratore;
            }
            set
            {
                lasernumeratore = value;
                OnPropertyChanged(nameof(LaserNumeratore));
            }
        }
        public Nullable<System.DateTime> DataConferimento
        {
            get
            {
                return dataconferimento;
            }
            set
            {
                dataconferimento = value;
                OnPropertyChanged(nameof(DataConferimento));
            }
        }

        /// <summary>
        /// The LunghezzaMax(4) argument is declared on this property, but the setter accepts a
        /// string of any length.
        /// </summary>
        [LunghezzaMax(4)]
        public string InailIndicPat
        {
            get
            {
                return inailindicpat;
            }
            set
            {
                inailindicpat = value;
                OnPropertyChanged(nameof(InailIndicPat));
            }
        }
        public Nullable<int> EntiBilateraliSigla
        {
            get
            {
                return entibilateralisigla;
            }
            set
            {
                entibilateralisigla = value;
                OnPropertyChanged(nameof(EntiBilateraliSigla));
            }
        }

        [CifreIntere(3)]
        public Nullable<int> UnitaRls
        {
            get
            {
                return unitarls;
            }
            set
            {
                unitarls = value;
                OnPropertyChanged(nameof(UnitaRls));
            }
        }
        public Nullable<bool> swAnft4
        {
            get
            {
                return swanft4;
            }
            set
            {
                swanft4 = value;
                OnPropertyChanged(nameof(swAnft4));
            }
        }
        public Nullable<int> IdSede
        {
            get
            {
                return idsede;
            }
            set
            {
                idsede = value;
                OnPropertyChanged(nameof(IdSede));
            }
        }
        public Nullable<int> CespitiGruppo
        {
            get
            {
                return cespitigruppo;
            }
            set
            {
                cespitigruppo = value;
                OnPropertyChanged(nameof(CespitiGruppo));
            }
        }
        public Nullable<int> CespitiSpecie
        {
            get
            {
                return cespitispecie;
            }
            set
            {
                cespitispecie = value;
                OnPropertyChanged(nameof(CespitiSpecie));
            }
        }
        public Nullable<int> GiornoPatrono
        {
            get
            {
                return giornopatrono;
            }
            set
            {
                giornopatrono = value;
                OnPropertyChanged(nameof(GiornoPatrono));
            }
        }
        public Nullable<int> ProvinciaSede
        {
            get
            {
                return provinciasede;
            }
            set
            {
                provinciasede = value;
                OnPropertyChanged(nameof(ProvinciaSede));
            }
        }
        /// <summary>
        /// TipoPaghe carries no length attribute, unlike the other string properties in this class.
        /// </summary>
        public string TipoPaghe
        {
            get
            {
                return tipopaghe;
            }
            set
            {
                tipopaghe = value;
                OnPropertyChanged(nameof(TipoPaghe));
            }
        }

        /// <summary>
        /// Returning null tells IDataErrorInfo consumers that the object as a whole has no error.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// The columnName argument is ignored, so every column gets the same answer.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Each lookup, for any column, sets the inherited IsValid flag back to true. This
                // happens even if something else set it to false earlier.
                IsValid = true;
                // Because result stays null, no bound field ever shows a validation message from
                // this record.
                string result = null;
                return result;
            }
        }

        

    }
}
