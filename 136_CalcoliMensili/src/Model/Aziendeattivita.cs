/*
 * Holds one business activity of a company as a bindable record whose values are read and written
 * only through properties. Each setter writes its private backing field and then calls the base
 * class's OnPropertyChanged with the property's own name as a string, so bound views refresh. Some
 * properties carry length or digit attributes; these are metadata only, because no setter checks
 * them. The IDataErrorInfo members report no error for any property, so binding validation always
 * passes. Callers need no particular order of calls.
 */
using System;
using System.ComponentModel;


using System.Collections.ObjectModel;

using Libreria;

namespace CalcoliMensili.Model
{
    #region DatiPaghe

    /// <summary>
    /// Business activity of a company. It notifies bound views through ZENRELORModel and exposes
    /// IDataErrorInfo so WPF bindings can ask for per-property validation messages.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Each backing field is read and written only by its matching property, so writing a field
        /// directly from inside the class would skip the change notification.
        /// </summary>
        private int id;
        private short idaziende;
        private byte codice;
        private string descrizione;
        /// <summary>
        /// Start and end dates are stored independently, and neither setter compares one with the
        /// other.
        /// </summary>
        private DateTime? datainizioattivita;
        private DateTime? datafineattivita;
        private int? atecofin2004;
        private string descrizioneattivita;
        private int? atecofin2007;
        private string descrizioneattivita2007;
        private int? idufficioiva;
        private bool? swanticipoinfortunio;
        private bool? swarrotondamento;
        private bool? swintegrazionemalattia;
        private bool? swstampaferie;
        private int? tab1modap1;
        private int? tab2modap1;
        private bool? swcalcoloratei;
        private bool? swnoststudiocedolino;
        private string laserautorizzazione;
        private DateTime? laserautodata;
        private string lasersede;
        private int? lasernumeratore;
        private DateTime? dataconferimento;
        private string inailindicpat;
        private int? entibilateralisigla;
        private int? unitarls;
        private bool? swanft4;
        private int? idsede;
        private int? cespitigruppo;
        private int? cespitispecie;
        private int? giornopatrono;
        private int? provinciasede;
        private string comunesede;
        private string capsede;
        private string tipopaghe;
        private bool? swraggruppamentocedolini;
        /// <summary>
        /// This field has no initializer, so ListaEnti stays null until a caller assigns a
        /// collection.
        /// </summary>
        private ObservableCollection<Aziendeenti> listaenti;
        private byte? unitaoperativa;
        private byte? unitaproduttiva;
        private string dacomunelavoro;
        private int? darucida;
        private string darucodicefiscale;
        private bool? swcalendariosfasato;

        /// <summary>
        /// The setter raises the notification on every assignment, even when the new value equals
        /// the old one.
        /// </summary>
        public int Id { get { return id; } set { id = value; base.OnPropertyChanged("Id"); } }

        /// <summary>
        /// Int16 holds -32768 to 32767, so a larger int value needs an explicit cast before it can
        /// be assigned.
        /// </summary>
        public Int16 IdAziende { get { return idaziende; } set { idaziende = value; base.OnPropertyChanged("IdAziende"); } }






        /// <summary>
        /// A byte holds 0 to 255; for example, assigning 300 from an int needs a cast, and an
        /// unchecked cast wraps it to 44.
        /// </summary>
        public byte Codice { get { return codice; } set { codice = value; base.OnPropertyChanged("Codice"); } }



        /// <summary>
        /// The setter stores a string of any length; the limit of 50 is only attribute metadata for
        /// whatever code reads it.
        /// </summary>
        [LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; base.OnPropertyChanged("Descrizione"); } }





        public DateTime? DataInizioAttivita { get { return datainizioattivita; } set { datainizioattivita = value; base.OnPropertyChanged("DataInizioAttivita"); } }







        public DateTime? DataFineAttivita { get { return datafineattivita; } set { datafineattivita = value; base.OnPropertyChanged("DataFineAttivita"); } }






        /// <summary>
        /// Each classification year has bridator own code and description pair, so filling the 2007
        /// fields leaves the 2004 ones unchanged.
        /// </summary>
        public int? Atecofin2004 { get { return atecofin2004; } set { atecofin2004 = value; base.OnPropertyChanged("Atecofin2004"); } }






        /// <summary>
        /// The code and description pairs for each classification year are stored independently,
        /// and nothing here keeps a description in step with its code.
        /// </summary>
        [LunghezzaMax(50)]
        public string DescrizioneAttivita { get { return descrizioneattivita; } set { descrizioneattivita = value; base.OnPropertyChanged("DescrizioneAttivita"); } }





        public int? Atecofin2007 { get { return atecofin2007; } set { atecofin2007 = value; base.OnPropertyChanged("Atecofin2007"); } }






        [LunghezzaMax(50)]
        public string DescrizioneAttivita2007 { get { return descrizioneattivita2007; } set { descrizioneattivita2007 = value; base.OnPropertyChanged("DescrizioneAttivita2007"); } }






        public int? IdUfficioIva { get { return idufficioiva; } set { idufficioiva = value; base.OnPropertyChanged("IdUfficioIva"); } }






        /// <summary>
        /// The sw flags are nullable booleans, so each one has three states: true, false, or null
        /// when it has not been set; readers must handle null.
        /// </summary>
        public bool? swAnticipoInfortunio { get { return swanticipoinfortunio; } set { swanticipoinfortunio = value; base.OnPropertyChanged("swAnticipoInfortunio"); } }






        public bool? swArrotondamento { get { return swarrotondamento; } set { swarrotondamento = value; base.OnPropertyChanged("swArrotondamento"); } }






        public bool? swIntegrazioneMalattia { get { return swintegrazionemalattia; } set { swintegrazionemalattia = value; base.OnPropertyChanged("swIntegrazioneMalattia"); } }






        public bool? swStampaFerie { get { return swstampaferie; } set { swstampaferie = value; base.OnPropertyChanged("swStampaFerie"); } }






        /// <summary>
        /// The setter stores any int as given, for example 123 despite the two-digit attribute,
        /// because the attribute is not checked here.
        /// </summary>
        [CifreIntere(2)]
        public int? Tab1ModAP1 { get { return tab1modap1; } set { tab1modap1 = value; base.OnPropertyChanged("Tab1ModAP1"); } }






        [CifreIntere(3)]
        public int? Tab2ModAP1 { get { return tab2modap1; } set { tab2modap1 = value; base.OnPropertyChanged("Tab2ModAP1"); } }






        public bool? swCalcoloRatei { get { return swcalcoloratei; } set { swcalcoloratei = value; base.OnPropertyChanged("swCalcoloRatei"); } }






        public bool? swNoStStudioCedolino { get { return swnoststudiocedolino; } set { swnoststudiocedolino = value; base.OnPropertyChanged("swNoStStudioCedolino"); } }






        /// <summary>
        /// The setter stores text of any length; the limit of 10 is carried only as metadata.
        /// </summary>
        [LunghezzaMax(10)]
        public string LaserAutorizzazione { get { return laserautorizzazione; } set { laserautorizzazione = value; base.OnPropertyChanged("LaserAutorizzazione"); } }






        public DateTime? LaserAutoData { get { return laserautodata; } set { laserautodata = value; base.OnPropertyChanged("LaserAutoData"); } }






        [LunghezzaMax(5)]
        public string LaserSede { get { return lasersede; } set { lasersede = value; base.OnPropertyChanged("LaserSede"); } }






        /// <summary>
        /// The four-digit attribute is metadata; the int? field itself accepts any int or null.
        /// </summary>
        [CifreIntere(4)]
        public int? LaserNumeratore { get { return lasernumeratore; } set { lasernumeratore = value; base.OnPropertyChanged("LaserNumeratore"); } }






        public DateTime? DataConferimento { get { return dataconferimento; } set { dataconferimento = value; base.OnPropertyChanged("DataConferimento"); } }






        [LunghezzaMax(4)]
        public string InailIndicPat { get { return inailindicpat; } set { inailindicpat = value; base.OnPropertyChanged("InailIndicPat"); } }






        public int? EntiBilateraliSigla { get { return entibilateralisigla; } set { entibilateralisigla = value; base.OnPropertyChanged("EntiBilateraliSigla"); } }






        [CifreIntere(3)]
        public int? UnitaRls { get { return unitarls; } set { unitarls = value; base.OnPropertyChanged("UnitaRls"); } }




        public bool? swAnft4 { get { return swanft4; } set { swanft4 = value; base.OnPropertyChanged("swAnft4"); } }






        public int? IdSede { get { return idsede; } set { idsede = value; base.OnPropertyChanged("IdSede"); } }






        public int? CespitiGruppo { get { return cespitigruppo; } set { cespitigruppo = value; base.OnPropertyChanged("CespitiGruppo"); } }






        public int? CespitiSpecie { get { return cespitispecie; } set { cespitispecie = value; base.OnPropertyChanged("CespitiSpecie"); } }






        public int? GiornoPatrono { get { return giornopatrono; } set { giornopatrono = value; base.OnPropertyChanged("GiornoPatrono"); } }






        public int? ProvinciaSede { get { return provinciasede; } set { provinciasede = value; base.OnPropertyChanged("ProvinciaSede"); } }






        /// <summary>
        /// Comune and CAP are plain strings with no length attribute, so nothing in this class
        /// limits their size.
        /// </summary>
        public string ComuneSede { get { return comunesede; } set { comunesede = value; base.OnPropertyChanged("ComuneSede"); } }






        public string CapSede { get { return capsede; } set { capsede = value; base.OnPropertyChanged("CapSede"); } }






        public string TipoPaghe { get { return tipopaghe; } set { tipopaghe = value; base.OnPropertyChanged("TipoPaghe"); } }






        /// <summary>
        /// The expanded form behaves exactly like the single-line properties: the setter stores the
        /// value and then raises a notification named after the property.
        /// </summary>
        public bool? swRaggruppamentoCedolini
        {
            get { return swraggruppamentocedolini; }
            set { swraggruppamentocedolini = value; base.OnPropertyChanged("swRaggruppamentoCedolini"); }
        }


        /// <summary>
        /// This auto-property raises no change notification, so a view bound to it does not refresh
        /// when the instance is replaced.
        /// </summary>
        public Entibilaterali EnteBilaterale { get; set; }



        /// <summary>
        /// Replacing the whole collection raises the ListaEnti notification; adding or removing
        /// items raises only the collection's own CollectionChanged event, not this class's
        /// notification.
        /// </summary>
        public ObservableCollection<Aziendeenti> ListaEnti { get { return listaenti; } set { listaenti = value; base.OnPropertyChanged("ListaEnti"); } }

        public byte? UnitaOperativa { get { return unitaoperativa; } set { unitaoperativa = value; base.OnPropertyChanged("UnitaOperativa"); } }

        public byte? UnitaProduttiva { get { return unitaproduttiva; } set { unitaproduttiva = value; base.OnPropertyChanged("UnitaProduttiva"); } }

        [LunghezzaMax(4)]
        public string DAComuneLavoro { get { return dacomunelavoro; } set { dacomunelavoro = value; base.OnPropertyChanged("DAComuneLavoro"); } }

        /// <summary>
        /// Nullable int: null means no value, and any stored number is limited only by the int
        /// range.
        /// </summary>
        [CifreIntere(11)]
        public int? DARUCida { get { return darucida; } set { darucida = value; base.OnPropertyChanged("DARUCida"); } }

        [LunghezzaMax(16)]
        public string DARUCodiceFiscale { get { return darucodicefiscale; } set { darucodicefiscale = value; base.OnPropertyChanged("DARUCodiceFiscale"); } }


        /// <summary>
        /// The setter raises its notification with the name swCalendarioSfasato, so a binding's
        /// path must use exactly that spelling.
        /// </summary>
        public bool? swCalendarioSfasato
        {
            get { return swcalendariosfasato; }
            set { swcalendariosfasato = value; base.OnPropertyChanged("swCalendarioSfasato"); }
        }
        #region ValidationRulesDIC

        /// <summary>
        /// Returning null means no object-level error is ever reported to the binding.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// For any columnName, including unknown names or null, this returns null, so WPF
        /// validation shows no error on any property.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // IsValid is inherited from the base class; each lookup resets it to true, so
                // after any binding query it reads true.
                IsValid = true;

                string result = null;

                return result;
            }
        }
        #endregion

    }
    #endregion
}
