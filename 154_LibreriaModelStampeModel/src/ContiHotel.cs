/*
 * Holds everything one printed page of a hotel bill needs as bindable properties: document header,
 * guest and stay details, numbered line slots, totals, the tax breakdown, company details and
 * twelve column labels. A caller builds it, optionally passing a Lingue so the labels come from
 * GestioneAnagraficaProvider.GetTraduzioniPreconto for that language's Codice, and then assigns
 * properties one by one. The class computes almost nothing itself. NettoAPagare subtracts
 * CaparraDeposito from TotaleDocumento when read. Three setters also drive a second property:
 * CodiceFiscale and PartitaIVA switch their Visibilita partner between Visible and Collapsed, and
 * ImportoBonus switches VisibilitaBonus between Visible and Hidden.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System;
using System.Windows;
using System.Collections.ObjectModel;
using GestioneAnagrafica.DataAccess;

namespace LibreriaModelStampe.Model
{
    /// <summary>
    /// Flat print model for one page of a hotel bill. Line items are held as 42 numbered slots
    /// rather than a collection, so a template can bind each cell by a fixed property name. The VAT
    /// breakdown works the same way, with four numbered slots. Every property setter raises a
    /// change notification through OnPropertyChanged, even when the value is unchanged. Each name
    /// passed must match bridator property name exactly, or bindings stop updating.
    /// </summary>
    public class ContiHotel : ZENRELORModel
    {
        #region Campi privati
        /// <summary>
        /// Header text fields. They stay null until their property is set, and no setter replaces
        /// null with an empty string, so a template shows nothing for an unset one.
        /// </summary>
        private string intestazionedocumento;
        private string tipodocumento;
        private string suffisso;
        /// <summary>
        /// A non-nullable DateTime. If DataDocumento is never assigned it keeps DateTime.MinValue,
        /// and a template prints that value rather than a blank.
        /// </summary>
        private System.DateTime datadocumento;
        /// <summary>
        /// Backed by a nullable short, so a guest count can be absent (null) or range from -32768
        /// to 32767. Converting a larger int needs an explicit cast, which wraps in an unchecked
        /// context.
        /// </summary>
        private System.Nullable<short> numeroospiti;
        /// <summary>
        /// Backed by a nullable byte, so only 0 to 255 fit. For example, (byte)300 in an unchecked
        /// context stores 44, because only the low eight bits are kept.
        /// </summary>
        private System.Nullable<byte> numerogratuita;
        /// <summary>
        /// Arrival and departure are both optional. The class does not compare them, so a departure
        /// earlier than the arrival is stored as given.
        /// </summary>
        private System.Nullable<System.DateTime> dataarrivo;
        private System.Nullable<System.DateTime> datapartenza;
        private string camera;
        /// <summary>
        /// Four header lines kept as separate strings. A template binds each one by its own name,
        /// so the order in which they are set does not matter.
        /// </summary>
        private string intestazione1;
        private string intestazione2;
        private string intestazione3;
        private string intestazione4;
        private string titolo1;
        private string titolo2;
        private string codicefiscale;
        /// <summary>
        /// Visibility's default value is Visible. Until CodiceFiscale is assigned at least once,
        /// this field reads Visible even though codicefiscale is still null.
        /// </summary>
        private Visibility visibilitacodicefiscale;
        private string partitaiva;
        /// <summary>
        /// Starts as Visible, as visibilitacodicefiscale does, and changes only when PartitaIVA or
        /// VisibilitaPartitaIVA is set.
        /// </summary>
        private Visibility visibilitapartitaiva;
        /// <summary>
        /// The page number is kept as text, so a caller can pass a composed label such as "2/3" and
        /// the class does no numeric check on it.
        /// </summary>
        private string numeropagina;
        /// <summary>
        /// The document number and sezionale are plain ints that default to 0, so 0 cannot be told
        /// apart from a value that was never set.
        /// </summary>
        private int numerodocumento;
        private int sezionale;
        private string tipofatturazione;
        private string tipocalcolo;
        /// <summary>
        /// The class keeps this flag and its string siblings tipofatturazione and tipocalcolo only
        /// for binding, and reads none of them in any logic shown here.
        /// </summary>
        private bool swfinestra;
        /// <summary>
        /// This visibility and visibilitafincatura are set only through their own properties; no
        /// other setter changes them.
        /// </summary>
        private Visibility visibilitaimporti;
        private Visibility visibilitafincatura;
        /// <summary>
        /// Thickness is a struct, so each margin defaults to zero on all four sides, and assigning
        /// one replaces the whole value rather than a single side.
        /// </summary>
        private System.Windows.Thickness marginesinistro;
        private System.Windows.Thickness marginedestro;
        private System.Windows.Thickness marginecorpo;
        private System.Windows.Thickness marginepiede;
        /// <summary>
        /// Kept as a string and set only through Scontrino; nothing else in the class reads it.
        /// </summary>
        private string scontrino;
        /// <summary>
        /// First text column of the line slots. Slot N's five fields (descrizione,
        /// descrizionetesto, quantita, valore, importo) share only the two-digit suffix, and
        /// nothing links them in code.
        /// </summary>
        private string descrizione01;
        private string descrizione02;
        private string descrizione03;
        private string descrizione04;
        private string descrizione05;
        private string descrizione06;
        private string descrizione07;
        private string descrizione08;
        private string descrizione09;
        private string descrizione10;
        private string descrizione11;
        private string descrizione12;
        private string descrizione13;
        private string descrizione14;
        private string descrizione15;
        private string descrizione16;
        private string descrizione17;
        private string descrizione18;
        private string descrizione19;
        private string descrizione20;
        private string descrizione21;
        private string descrizione22;
        private string descrizione23;
        private string descrizione24;
        private string descrizione25;
        private string descrizione26;
        private string descrizione27;
        private string descrizione28;
        private string descrizione29;
        private string descrizione30;
        private string descrizione31;
        private string descrizione32;
        private string descrizione33;
        private string descrizione34;
        private string descrizione35;
        private string descrizione36;
        private string descrizione37;
        private string descrizione38;
        private string descrizione39;
        private string descrizione40;
        private string descrizione41;
        private string descrizione42;
        /// <summary>
        /// Second text column per slot, independent of the matching descrizione field. A slot can
        /// carry text in one column and null in the other.
        /// </summary>
        private string descrizionetesto01;
        private string descrizionetesto02;
        private string descrizionetesto03;
        private string descrizionetesto04;
        private string descrizionetesto05;
        private string descrizionetesto06;
        private string descrizionetesto07;
        private string descrizionetesto08;
        private string descrizionetesto09;
        private string descrizionetesto10;
        private string descrizionetesto11;
        private string descrizionetesto12;
        private string descrizionetesto13;
        private string descrizionetesto14;
        private string descrizionetesto15;
        private string descrizionetesto16;
        private string descrizionetesto17;
        private string descrizionetesto18;
        private string descrizionetesto19;
        private string descrizionetesto20;
        private string descrizionetesto21;
        private string descrizionetesto22;
        private string descrizionetesto23;
        private string descrizionetesto24;
        private string descrizionetesto25;
        private string descrizionetesto26;
        private string descrizionetesto27;
        private string descrizionetesto28;
        private string descrizionetesto29;
        private string descrizionetesto30;
        private string descrizionetesto31;
        private string descrizionetesto32;
        private string descrizionetesto33;
        private string descrizionetesto34;
        private string descrizionetesto35;
        private string descrizionetesto36;
        private string descrizionetesto37;
        private string descrizionetesto38;
        private string descrizionetesto39;
        private string descrizionetesto40;
        private string descrizionetesto41;
        private string descrizionetesto42;
        /// <summary>
        /// Quantities are nullable decimals. A template can therefore tell an empty row (null)
        /// apart from a row whose quantity is 0.
        /// </summary>
        private System.Nullable<decimal> quantita01;
        private System.Nullable<decimal> quantita02;
        private System.Nullable<decimal> quantita03;
        private System.Nullable<decimal> quantita04;
        private System.Nullable<decimal> quantita05;
        private System.Nullable<decimal> quantita06;
        private System.Nullable<decimal> quantita07;
        private System.Nullable<decimal> quantita08;
        private System.Nullable<decimal> quantita09;
        private System.Nullable<decimal> quantita10;
        private System.Nullable<decimal> quantita11;
        private System.Nullable<decimal> quantita12;
        private System.Nullable<decimal> quantita13;
        private System.Nullable<decimal> quantita14;
        private System.Nullable<decimal> quantita15;
        private System.Nullable<decimal> quantita16;
        private System.Nullable<decimal> quantita17;
        private System.Nullable<decimal> quantita18;
        private System.Nullable<decimal> quantita19;
        private System.Nullable<decimal> quantita20;
        private System.Nullable<decimal> quantita21;
        private System.Nullable<decimal> quantita22;
        private System.Nullable<decimal> quantita23;
        private System.Nullable<decimal> quantita24;
        private System.Nullable<decimal> quantita25;
        private System.Nullable<decimal> quantita26;
        private System.Nullable<decimal> quantita27;
        private System.Nullable<decimal> quantita28;
        private System.Nullable<decimal> quantita29;
        private System.Nullable<decimal> quantita30;
        private System.Nullable<decimal> quantita31;
        private System.Nullable<decimal> quantita32;
        private System.Nullable<decimal> quantita33;
        private System.Nullable<decimal> quantita34;
        private System.Nullable<decimal> quantita35;
        private System.Nullable<decimal> quantita36;
        private System.Nullable<decimal> quantita37;
        private System.Nullable<decimal> quantita38;
        private System.Nullable<decimal> quantita39;
        private System.Nullable<decimal> quantita40;
        private System.Nullable<decimal> quantita41;
        private System.Nullable<decimal> quantita42;
        /// <summary>
        /// Unit values per slot. The class never multiplies them by quantita, so valore and importo
        /// can disagree if the caller fills them inconsistently.
        /// </summary>
        private System.Nullable<decimal> valore01;
        private System.Nullable<decimal> valore02;
        private System.Nullable<decimal> valore03;
        private System.Nullable<decimal> valore04;
        private System.Nullable<decimal> valore05;
        private System.Nullable<decimal> valore06;
        private System.Nullable<decimal> valore07;
        private System.Nullable<decimal> valore08;
        private System.Nullable<decimal> valore09;
        private System.Nullable<decimal> valore10;
        private System.Nullable<decimal> valore11;
        private System.Nullable<decimal> valore12;
        private System.Nullable<decimal> valore13;
        private System.Nullable<decimal> valore14;
        private System.Nullable<decimal> valore15;
        private System.Nullable<decimal> valore16;
        private System.Nullable<decimal> valore17;
        private System.Nullable<decimal> valore18;
        private System.Nullable<decimal> valore19;
        private System.Nullable<decimal> valore20;
        private System.Nullable<decimal> valore21;
        private System.Nullable<decimal> valore22;
        private System.Nullable<decimal> valore23;
        private System.Nullable<decimal> valore24;
        private System.Nullable<decimal> valore25;
        private System.Nullable<decimal> valore26;
        private System.Nullable<decimal> valore27;
        private System.Nullable<decimal> valore28;
        private System.Nullable<decimal> valore29;
        private System.Nullable<decimal> valore30;
        private System.Nullable<decimal> valore31;
        private System.Nullable<decimal> valore32;
        private System.Nullable<decimal> valore33;
        private System.Nullable<decimal> valore34;
        private System.Nullable<decimal> valore35;
        private System.Nullable<decimal> valore36;
        private System.Nullable<decimal> valore37;
        private System.Nullable<decimal> valore38;
        private System.Nullable<decimal> valore39;
        private System.Nullable<decimal> valore40;
        private System.Nullable<decimal> valore41;
        private System.Nullable<decimal> valore42;
        /// <summary>
        /// Line amounts per slot, stored exactly as assigned. No setter adds them into
        /// totalecomplessivo, totaledocumento or the taxable totals.
        /// </summary>
        private System.Nullable<decimal> importo01;
        private System.Nullable<decimal> importo02;
        private System.Nullable<decimal> importo03;
        private System.Nullable<decimal> importo04;
        private System.Nullable<decimal> importo05;
        private System.Nullable<decimal> importo06;
        private System.Nullable<decimal> importo07;
        private System.Nullable<decimal> importo08;
        private System.Nullable<decimal> importo09;
        private System.Nullable<decimal> importo10;
        private System.Nullable<decimal> importo11;
        private System.Nullable<decimal> importo12;
        private System.Nullable<decimal> importo13;
        private System.Nullable<decimal> importo14;
        private System.Nullable<decimal> importo15;
        private System.Nullable<decimal> importo16;
        private System.Nullable<decimal> importo17;
        private System.Nullable<decimal> importo18;
        private System.Nullable<decimal> importo19;
        private System.Nullable<decimal> importo20;
        private System.Nullable<decimal> importo21;
        private System.Nullable<decimal> importo22;
        private System.Nullable<decimal> importo23;
        private System.Nullable<decimal> importo24;
        private System.Nullable<decimal> importo25;
        private System.Nullable<decimal> importo26;
        private System.Nullable<decimal> importo27;
        private System.Nullable<decimal> importo28;
        private System.Nullable<decimal> importo29;
        private System.Nullable<decimal> importo30;
        private System.Nullable<decimal> importo31;
        private System.Nullable<decimal> importo32;
        private System.Nullable<decimal> importo33;
        private System.Nullable<decimal> importo34;
        private System.Nullable<decimal> importo35;
        private System.Nullable<decimal> importo36;
        private System.Nullable<decimal> importo37;
        private System.Nullable<decimal> importo38;
        private System.Nullable<decimal> importo39;
        private System.Nullable<decimal> importo40;
        private System.Nullable<decimal> importo41;
        private System.Nullable<decimal> importo42;
        /// <summary>
        /// Totals and adjustments that the caller supplies. Of these, only caparradeposito and
        /// totaledocumento are read by code here, in NettoAPagare.
        /// </summary>
        private System.Nullable<decimal> tassasoggiorno;
        private System.Nullable<decimal> totalecomplessivo;
        private System.Nullable<decimal> sconto;
        private System.Nullable<decimal> acconto;
        private System.Nullable<decimal> caparradeposito;
        private System.Nullable<decimal> importobonus;
        /// <summary>
        /// Defaults to Visible. It becomes Hidden or Visible only after ImportoBonus is assigned.
        /// </summary>
        private Visibility visibilitabonus;
        private System.Nullable<decimal> totaledaincassare;
        private System.Nullable<decimal> totaledocumento;
        private System.Nullable<decimal> corrispettivononpagato;
        /// <summary>
        /// Four free note lines. Their suffixes are not zero-padded, unlike the line slots: Note1
        /// exists, Note01 does not.
        /// </summary>
        private string note1;
        private string note2;
        private string note3;
        private string note4;
        /// <summary>
        /// Taxable bases for the four breakdown slots. Slot k lines up with imposta k, aliquota k
        /// and swomaggio k by suffix only.
        /// </summary>
        private System.Nullable<decimal> imponibile1;
        private System.Nullable<decimal> imponibile2;
        private System.Nullable<decimal> imponibile3;
        private System.Nullable<decimal> imponibile4;
        /// <summary>
        /// Tax amounts per breakdown slot. The class does not compute them from imponibile and
        /// aliquota.
        /// </summary>
        private System.Nullable<decimal> imposta1;
        private System.Nullable<decimal> imposta2;
        private System.Nullable<decimal> imposta3;
        private System.Nullable<decimal> imposta4;
        /// <summary>
        /// Rates are strings, so they are printed as given and never used in arithmetic here.
        /// </summary>
        private string aliquota1;
        private string aliquota2;
        private string aliquota3;
        private string aliquota4;
        /// <summary>
        /// Per-slot flags for the breakdown. They default to false, and no code in the class reads
        /// them.
        /// </summary>
        private bool swomaggio1;
        private bool swomaggio2;
        private bool swomaggio3;
        private bool swomaggio4;
        /// <summary>
        /// Breakdown totals are supplied separately. Nothing checks that they equal the sum of the
        /// four imponibile or imposta slots.
        /// </summary>
        private System.Nullable<decimal> totaleimponibile;
        private System.Nullable<decimal> totaleimposta;
        private string notepagina;
        /// <summary>
        /// Company block printed on the page. Each field is set on its own, and none is derived
        /// from another.
        /// </summary>
        private string nomeazienda;
        private string indirizzoazienda;
        private string comuneazienda;
        private string telefonoazienda;
        private string datifiscaliazienda;
        #endregion

        #region Proprietà
        /// <summary>
        /// The property name starts with a lowercase "sw", and the string passed to
        /// OnPropertyChanged matches it. A binding path written as SwFinestra would not find it.
        /// </summary>
        public bool swFinestra
        {
            get
            {
                return this.swfinestra;
            }
            set
            {
                this.swfinestra = value;
                // Raised on every assignment, including when the value is already true or already
                // false.
                OnPropertyChanged("swFinestra");
            }
        }

        /// <summary>
        /// An int with no range check, so a negative value is stored and printed as is.
        /// </summary>
        public int Sezionale
        {
            get
            {
                return this.sezionale;
            }
            set
            {
                this.sezionale = value;
                // The name string must stay "Sezionale". A typo here would compile but would leave
                // a bound cell showing its first value.
                OnPropertyChanged("Sezionale");
            }
        }

        /// <summary>
        /// Stored as a free string. The class does not branch on TipoFatturazione, so any value is
        /// accepted.
        /// </summary>
        public string TipoFatturazione
        {
            get
            {
                return tipofatturazione;
            }
            set
            {
                this.tipofatturazione = value;
                OnPropertyChanged("TipoFatturazione");
            }
        }
        /// <summary>
        /// TipoDocumento is another free string with no effect on other properties.
        /// </summary>
        public string TipoDocumento
        {
            get
            {
                return tipodocumento;
            }
            set
            {
                this.tipodocumento = value;
                OnPropertyChanged("TipoDocumento");
            }
        }
        /// <summary>
        /// Assigning NumeroDocumento raises only its own notification. Suffisso and Sezionale stay
        /// as they were.
        /// </summary>
        public int NumeroDocumento
        {
            get
            {
                return this.numerodocumento;
            }
            set
            {
                this.numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        
        /// <summary>
        /// Suffisso is held apart from NumeroDocumento. Any joining of the two into one printed
        /// identifier happens outside this class.
        /// </summary>
        public string Suffisso
        {
            get
            {
                return suffisso;
            }
            set
            {
                this.suffisso = value;
                OnPropertyChanged("Suffisso");
            }
        }
        /// <summary>
        /// Because the property is not nullable, a caller cannot clear it back to empty. It can
        /// only assign another DateTime, such as DateTime.MinValue.
        /// </summary>
        public System.DateTime DataDocumento
        {
            get
            {
                return this.datadocumento;
            }
            set
            {
                this.datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        /// <summary>
        /// TipoCalcolo is stored for the template only. No amount in this class is recomputed when
        /// it changes.
        /// </summary>
        public string TipoCalcolo
        {
            get
            {
                return tipocalcolo;
            }
            set
            {
                this.tipocalcolo = value;
                OnPropertyChanged("TipoCalcolo");
            }
        }

        /// <summary>
        /// IntestazioneDocumento is independent of Intestazione1 to Intestazione4 and of Titolo1
        /// and Titolo2.
        /// </summary>
        public string IntestazioneDocumento
        {
            get
            {
                return intestazionedocumento;
            }
            set
            {
                this.intestazionedocumento = value;
                OnPropertyChanged("IntestazioneDocumento");
            }
        }
        /// <summary>
        /// Titolo1 and Titolo2 are plain strings with their own notifications, set without touching
        /// the Intestazione lines.
        /// </summary>
        public string Titolo1
        {
            get
            {
                return titolo1;
            }
            set
            {
                this.titolo1 = value;
                OnPropertyChanged("Titolo1");
            }
        }

        /// <summary>
        /// Intestazione1 to Intestazione4 follow the same store-then-notify pattern, and none of
        /// them affects a visibility property.
        /// </summary>
        public string Intestazione1
        {
            get
            {
                return intestazione1;
            }
            set
            {
                this.intestazione1 = value;
                OnPropertyChanged("Intestazione1");
            }
        }
        public string Intestazione2
        {
            get
            {
                return intestazione2;
            }
            set
            {
                this.intestazione2 = value;
                OnPropertyChanged("Intestazione2");
            }
        }
        public string Intestazione3
        {
            get
            {
                return intestazione3;
            }
            set
            {
                this.intestazione3 = value;
                OnPropertyChanged("Intestazione3");
            }
        }
        public string Titolo2
        {
            get
            {
                return titolo2;
            }
            set
            {
                this.titolo2 = value;
                OnPropertyChanged("Titolo2");
            }
        }

        /// <summary>
        /// Intestazione4 appears after Titolo2 in the class, but declaration order has no effect on
        /// binding.
        /// </summary>
        public string Intestazione4
        {
            get
            {
                return intestazione4;
            }
            set
            {
                this.intestazione4 = value;
                OnPropertyChanged("Intestazione4");
            }
        }
        /// <summary>
        /// Camera is a string, so a room label with letters or leading zeros such as "012" is kept
        /// exactly.
        /// </summary>
        public string Camera
        {
            get
            {
                return camera;
            }
            set
            {
                this.camera = value;
                OnPropertyChanged("Camera");
            }
        }

        /// <summary>
        /// Nullable short. Assigning null notifies with the name "NumeroOspiti" in the same way as
        /// a number does.
        /// </summary>
        public Nullable<short> NumeroOspiti
        {
            get
            {
                return numeroospiti;
            }
            set
            {
                this.numeroospiti = value;
                OnPropertyChanged("NumeroOspiti");
            }
        }

        /// <summary>
        /// Exposes the byte field. A bound cell receives a byte, so any numeric formatting in the
        /// template applies to that type.
        /// </summary>
        public Nullable<byte> NumeroGratuita
        {
            get
            {
                return numerogratuita;
            }
            set
            {
                this.numerogratuita = value;
                OnPropertyChanged("NumeroGratuita");
            }
        }

        /// <summary>
        /// DataArrivo can be set to null to leave the arrival cell empty, unlike DataDocumento.
        /// </summary>
        public Nullable<System.DateTime> DataArrivo
        {
            get
            {
                return dataarrivo;
            }
            set
            {
                this.dataarrivo = value;
                OnPropertyChanged("DataArrivo");
            }
        }

        /// <summary>
        /// DataPartenza is set independently of DataArrivo, and nothing computes a stay length from
        /// the two.
        /// </summary>
        public Nullable<System.DateTime> DataPartenza
        {
            get
            {
                return datapartenza;
            }
            set
            {
                this.datapartenza = value;
                OnPropertyChanged("DataPartenza");
            }
        }
        /// <summary>
        /// The template is expected to read VisibilitaFincatura. Because the field defaults to
        /// Visible, it shows until a caller assigns Hidden or Collapsed.
        /// </summary>
        public Visibility VisibilitaFincatura
        {
            get
            {
                return this.visibilitafincatura;
            }
            set
            {
                this.visibilitafincatura = value;
                OnPropertyChanged("VisibilitaFincatura");
            }
        }

        /// <summary>
        /// Each margin property stores a whole Thickness. To change only its left side, a caller
        /// builds a new Thickness and assigns it, which also raises the notification.
        /// </summary>
        public System.Windows.Thickness MargineSinistro
        {
            get
            {
                return this.marginesinistro;
            }
            set
            {
                this.marginesinistro = value;
                OnPropertyChanged("MargineSinistro");
            }
        }
        public System.Windows.Thickness MargineDestro
        {
            get
            {
                return this.marginedestro;
            }
            set
            {
                this.marginedestro = value;
                OnPropertyChanged("MargineDestro");
            }
        }
        /// <summary>
        /// MargineCorpo and MarginePiede follow the same pattern as the side margins. All four
        /// default to zero thickness.
        /// </summary>
        public System.Windows.Thickness MargineCorpo
        {
            get
            {
                return this.marginecorpo;
            }
            set
            {
                this.marginecorpo = value;
                OnPropertyChanged("MargineCorpo");
            }
        }
        public System.Windows.Thickness MarginePiede
        {
            get
            {
                return this.marginepiede;
            }
            set
            {
                this.marginepiede = value;
                OnPropertyChanged("MarginePiede");
            }
        }

        /// <summary>
        /// VisibilitaImporti is set only by callers. No amount setter here changes it.
        /// </summary>
        public Visibility VisibilitaImporti
        {
            get
            {
                return this.visibilitaimporti;
            }
            set
            {
                this.visibilitaimporti = value;
                OnPropertyChanged("VisibilitaImporti");
            }
        }
        /// <summary>
        /// The setter first stores the value and notifies CodiceFiscale, then sets
        /// VisibilitaCodiceFiscale, so each assignment produces two notifications in that order.
        /// </summary>
        public string CodiceFiscale
        {
            get
            {
                return codicefiscale;
            }
            set
            {
                this.codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
                // A null or empty string gives Collapsed, so the row takes no layout space, and
                // any other value gives Visible. A string of spaces counts as non-empty and shows
                // the row.
                if (!String.IsNullOrEmpty(this.codicefiscale))
                    this.VisibilitaCodiceFiscale = Visibility.Visible;
                else
                    this.VisibilitaCodiceFiscale = Visibility.Collapsed;
            }
        }
        /// <summary>
        /// Can also be set directly, but the next assignment to CodiceFiscale overwrites that
        /// choice. Set it after CodiceFiscale if a manual value must stick.
        /// </summary>
        public Visibility VisibilitaCodiceFiscale
        {
            get
            {
                return this.visibilitacodicefiscale;
            }
            set
            {
                this.visibilitacodicefiscale = value;
                OnPropertyChanged("VisibilitaCodiceFiscale");
            }
        }
        /// <summary>
        /// Follows the same two-notification order as CodiceFiscale: PartitaIVA first, then
        /// VisibilitaPartitaIVA.
        /// </summary>
        public string PartitaIVA
        {
            get
            {
                return partitaiva;
            }
            set
            {
                this.partitaiva = value;
                OnPropertyChanged("PartitaIVA");
                // Same rule as for the fiscal code: a null or empty VAT number collapses bridator row,
                // and anything else shows it.
                if (!String.IsNullOrEmpty(this.partitaiva))
                    this.VisibilitaPartitaIVA = Visibility.Visible;
                else
                    this.VisibilitaPartitaIVA = Visibility.Collapsed;
            }
        }
        /// <summary>
        /// A direct assignment here holds only until PartitaIVA is set again, because that setter
        /// recomputes it.
        /// </summary>
        public Visibility VisibilitaPartitaIVA
        {
            get
            {
                return this.visibilitapartitaiva;
            }
            set
            {
                this.visibilitapartitaiva = value;
                OnPropertyChanged("VisibilitaPartitaIVA");
            }
        }
        /// <summary>
        /// Scontrino is a free string, stored and notified like the other header text.
        /// </summary>
        public string Scontrino
        {
            get
            {
                return this.scontrino;
            }
            set
            {
                this.scontrino = value;
                OnPropertyChanged("Scontrino");
            }
        }
        /// <summary>
        /// NumeroPagina is text, so page numbering is formatted by the caller before it is
        /// assigned.
        /// </summary>
        public string NumeroPagina
        {
            get
            {
                return numeropagina;
            }
            set
            {
                this.numeropagina = value;
                OnPropertyChanged("NumeroPagina");
            }
        }
        /// <summary>
        /// Row 1. A caller that builds property names from an index must pad to two digits, because
        /// Descrizione01 exists but Descrizione1 does not.
        /// </summary>
        public string Descrizione01
        {
            get
            {
                return descrizione01;
            }
            set
            {
                this.descrizione01 = value;
                OnPropertyChanged("Descrizione01");
            }
        }
        /// <summary>
        /// Slot 1's second text column. Setting it leaves Descrizione01 as it was.
        /// </summary>
        public string DescrizioneTesto01
        {
            get
            {
                return descrizionetesto01;
            }
            set
            {
                this.descrizionetesto01 = value;
                OnPropertyChanged("DescrizioneTesto01");
            }
        }

        /// <summary>
        /// Row 1 quantity. Null and 0 are distinct values and reach the template as such.
        /// </summary>
        public Nullable<decimal> Quantita01
        {
            get
            {
                return quantita01;
            }
            set
            {
                this.quantita01 = value;
                OnPropertyChanged("Quantita01");
            }
        }
        /// <summary>
        /// Row 1 unit value. It does not feed Importo01. For example, Quantita01 2 and Valore01
        /// 45.00 leave Importo01 null until the caller assigns 90.00 itself.
        /// </summary>
        public Nullable<decimal> Valore01
        {
            get
            {
                return valore01;
            }
            set
            {
                this.valore01 = value;
                OnPropertyChanged("Valore01");
            }
        }
        /// <summary>
        /// Row 1 amount. It is not added into any total, so changing it after the totals are set
        /// leaves them unchanged.
        /// </summary>
        public Nullable<decimal> Importo01
        {
            get
            {
                return importo01;
            }
            set
            {
                this.importo01 = value;
                OnPropertyChanged("Importo01");
            }
        }

        /// <summary>
        /// Row 2 text. Slots are addressed only by name, so no code shifts rows up when an earlier
        /// slot is left empty.
        /// </summary>
        public string Descrizione02
        {
            get
            {
                return descrizione02;
            }
            set
            {
                this.descrizione02 = value;
                OnPropertyChanged("Descrizione02");
            }
        }
        public string DescrizioneTesto02
        {
            get
            {
                return descrizionetesto02;
            }
            set
            {
                this.descrizionetesto02 = value;
                OnPropertyChanged("DescrizioneTesto02");
            }
        }

        /// <summary>
        /// Row 2 quantity, stored as a nullable decimal with whatever scale it was assigned.
        /// </summary>
        public Nullable<decimal> Quantita02
        {
            get
            {
                return quantita02;
            }
            set
            {
                this.quantita02 = value;
                OnPropertyChanged("Quantita02");
            }
        }
        public Nullable<decimal> Valore02
        {
            get
            {
                return valore02;
            }
            set
            {
                this.valore02 = value;
                OnPropertyChanged("Valore02");
            }
        }
        /// <summary>
        /// Row 2 amount. It raises a notification only for "Importo02".
        /// </summary>
        public Nullable<decimal> Importo02
        {
            get
            {
                return importo02;
            }
            set
            {
                this.importo02 = value;
                OnPropertyChanged("Importo02");
            }
        }

        /// <summary>
        /// Row 3 text. Slots keep their last value until a caller assigns them again, so an
        /// instance reused for another page still shows the old rows unless they are reset to null.
        /// </summary>
        public string Descrizione03
        {
            get
            {
                return descrizione03;
            }
            set
            {
                this.descrizione03 = value;
                OnPropertyChanged("Descrizione03");
            }
        }
        public string DescrizioneTesto03
        {
            get
            {
                return descrizionetesto03;
            }
            set
            {
                this.descrizionetesto03 = value;
                OnPropertyChanged("DescrizioneTesto03");
            }
        }

        public Nullable<decimal> Quantita03
        {
            get
            {
                return quantita03;
            }
            set
            {
                this.quantita03 = value;
                OnPropertyChanged("Quantita03");
            }
        }
        /// <summary>
        /// Row 3 unit value, held apart from Quantita03 and Importo03.
        /// </summary>
        public Nullable<decimal> Valore03
        {
            get
            {
                return valore03;
            }
            set
            {
                this.valore03 = value;
                OnPropertyChanged("Valore03");
            }
        }
        public Nullable<decimal> Importo03
        {
            get
            {
                return importo03;
            }
            set
            {
                this.importo03 = value;
                OnPropertyChanged("Importo03");
            }
        }

        /// <summary>
        /// Row 4 text. This slot is paired by number with RepartoRC04 and CodiceIva04, which are
        /// auto-properties without notification.
        /// </summary>
        public string Descrizione04
        {
            get
            {
                return descrizione04;
            }
            set
            {
                this.descrizione04 = value;
                OnPropertyChanged("Descrizione04");
            }
        }
        public string DescrizioneTesto04
        {
            get
            {
                return descrizionetesto04;
            }
            set
            {
                this.descrizionetesto04 = value;
                OnPropertyChanged("DescrizioneTesto04");
            }
        }

        public Nullable<decimal> Quantita04
        {
            get
            {
                return quantita04;
            }
            set
            {
                this.quantita04 = value;
                OnPropertyChanged("Quantita04");
            }
        }
        public Nullable<decimal> Valore04
        {
            get
            {
                return valore04;
            }
            set
            {
                this.valore04 = value;
                OnPropertyChanged("Valore04");
            }
        }
        /// <summary>
        /// Row 4 amount. A negative value is stored as given, since no setter checks the sign.
        /// </summary>
        public Nullable<decimal> Importo04
        {
            get
            {
                return importo04;
            }
            set
            {
                this.importo04 = value;
                OnPropertyChanged("Importo04");
            }
        }

        /// <summary>
        /// Row 5 text. The name passed to OnPropertyChanged, "Descrizione05", must keep its
        /// zero-padding to match the property.
        /// </summary>
        public string Descrizione05
        {
            get
            {
                return descrizione05;
            }
            set
            {
                this.descrizione05 = value;
                OnPropertyChanged("Descrizione05");
            }
        }
        public string DescrizioneTesto05
        {
            get
            {
                return descrizionetesto05;
            }
            set
            {
                this.descrizionetesto05 = value;
                OnPropertyChanged("DescrizioneTesto05");
            }
        }

        public Nullable<decimal> Quantita05
        {
            get
            {
                return quantita05;
            }
            set
            {
                this.quantita05 = value;
                OnPropertyChanged("Quantita05");
            }
        }
        public Nullable<decimal> Valore05
        {
            get
            {
                return valore05;
            }
            set
            {
                this.valore05 = value;
                OnPropertyChanged("Valore05");
            }
        }
        /// <summary>
        /// Row 5 amount. The class has no per-row visibility, so an empty row's cells bind to null
        /// rather than being hidden by this model.
        /// </summary>
        public Nullable<decimal> Importo05
        {
            get
            {
                return importo05;
            }
            set
            {
                this.importo05 = value;
                OnPropertyChanged("Importo05");
            }
        }

        /// <summary>
        /// Row 6 text, stored and notified with no other effect.
        /// </summary>
        public string Descrizione06
        {
            get
            {
                return descrizione06;
            }
            set
            {
                this.descrizione06 = value;
                OnPropertyChanged("Descrizione06");
            }
        }
        public string DescrizioneTesto06
        {
            get
            {
                return descrizionetesto06;
            }
            set
            {
                this.descrizionetesto06 = value;
                OnPropertyChanged("DescrizioneTesto06");
            }
        }

        public Nullable<decimal> Quantita06
        {
            get
            {
                return quantita06;
            }
            set
            {
                this.quantita06 = value;
                OnPropertyChanged("Quantita06");
            }
        }
        /// <summary>
        /// Row 6 unit value. Nullable decimal arithmetic done by a caller gives null if this is
        /// null.
        /// </summary>
        public Nullable<decimal> Valore06
        {
            get
            {
                return valore06;
            }
            set
            {
                this.valore06 = value;
                OnPropertyChanged("Valore06");
            }
        }
        public Nullable<decimal> Importo06
        {
            get
            {
                return importo06;
            }
            set
            {
                this.importo06 = value;
                OnPropertyChanged("Importo06");
            }
        }

        /// <summary>
        /// Row 7 text. Each row has its own backing field, so rows never share storage.
        /// </summary>
        public string Descrizione07
        {
            get
            {
                return descrizione07;
            }
            set
            {
                this.descrizione07 = value;
                OnPropertyChanged("Descrizione07");
            }
        }
        public string DescrizioneTesto07
        {
            get
            {
                return descrizionetesto07;
            }
            set
            {
                this.descrizionetesto07 = value;
                OnPropertyChanged("DescrizioneTesto07");
            }
        }

        public Nullable<decimal> Quantita07
        {
            get
            {
                return quantita07;
            }
            set
            {
                this.quantita07 = value;
                OnPropertyChanged("Quantita07");
            }
        }
        public Nullable<decimal> Valore07
        {
            get
            {
                return valore07;
            }
            set
            {
                this.valore07 = value;
                OnPropertyChanged("Valore07");
            }
        }
        /// <summary>
        /// Row 7 amount. If a caller sums the slots it must handle null, because null plus any
        /// decimal gives null.
        /// </summary>
        public Nullable<decimal> Importo07
        {
            get
            {
                return importo07;
            }
            set
            {
                this.importo07 = value;
                OnPropertyChanged("Importo07");
            }
        }

        /// <summary>
        /// Row 8 text, independent of DescrizioneTesto08.
        /// </summary>
        public string Descrizione08
        {
            get
            {
                return descrizione08;
            }
            set
            {
                this.descrizione08 = value;
                OnPropertyChanged("Descrizione08");
            }
        }
        public string DescrizioneTesto08
        {
            get
            {
                return descrizionetesto08;
            }
            set
            {
                this.descrizionetesto08 = value;
                OnPropertyChanged("DescrizioneTesto08");
            }
        }

        public Nullable<decimal> Quantita08
        {
            get
            {
                return quantita08;
            }
            set
            {
                this.quantita08 = value;
                OnPropertyChanged("Quantita08");
            }
        }
        public Nullable<decimal> Valore08
        {
            get
            {
                return valore08;
            }
            set
            {
                this.valore08 = value;
                OnPropertyChanged("Valore08");
            }
        }
        /// <summary>
        /// Row 8 amount, stored as assigned and not cross-checked against Quantita08 times
        /// Valore08.
        /// </summary>
        public Nullable<decimal> Importo08
        {
            get
            {
                return importo08;
            }
            set
            {
                this.importo08 = value;
                OnPropertyChanged("Importo08");
            }
        }

        /// <summary>
        /// Row 9 text, notified as "Descrizione09".
        /// </summary>
        public string Descrizione09
        {
            get
            {
                return descrizione09;
            }
            set
            {
                this.descrizione09 = value;
                OnPropertyChanged("Descrizione09");
            }
        }
        public string DescrizioneTesto09
        {
            get
            {
                return descrizionetesto09;
            }
            set
            {
                this.descrizionetesto09 = value;
                OnPropertyChanged("DescrizioneTesto09");
            }
        }

        public Nullable<decimal> Quantita09
        {
            get
            {
                return quantita09;
            }
            set
            {
                this.quantita09 = value;
                OnPropertyChanged("Quantita09");
            }
        }
        public Nullable<decimal> Valore09
        {
            get
            {
                return valore09;
            }
            set
            {
                this.valore09 = value;
                OnPropertyChanged("Valore09");
            }
        }
        /// <summary>
        /// Row 9 amount. A bound cell refreshes when this setter runs, even if the value is the
        /// same as before.
        /// </summary>
        public Nullable<decimal> Importo09
        {
            get
            {
                return importo09;
            }
            set
            {
                this.importo09 = value;
                OnPropertyChanged("Importo09");
            }
        }

        /// <summary>
        /// Row 10 text. From this slot on the two-digit suffix needs no padding, but the names keep
        /// the same format.
        /// </summary>
        public string Descrizione10
        {
            get
            {
                return descrizione10;
            }
            set
            {
                this.descrizione10 = value;
                OnPropertyChanged("Descrizione10");
            }
        }
        public string DescrizioneTesto10
        {
            get
            {
                return descrizionetesto10;
            }
            set
            {
                this.descrizionetesto10 = value;
                OnPropertyChanged("DescrizioneTesto10");
            }
        }

        public Nullable<decimal> Quantita10
        {
            get
            {
                return quantita10;
            }
            set
            {
                this.quantita10 = value;
                OnPropertyChanged("Quantita10");
            }
        }
        public Nullable<decimal> Valore10
        {
            get
            {
                return valore10;
            }
            set
            {
                this.valore10 = value;
                OnPropertyChanged("Valore10");
            }
        }
        /// <summary>
        /// Row 10 amount, independent of TotaleComplessivo and TotaleDocumento.
        /// </summary>
        public Nullable<decimal> Importo10
        {
            get
            {
                return importo10;
            }
            set
            {
                this.importo10 = value;
                OnPropertyChanged("Importo10");
            }
        }

        /// <summary>
        /// Row 11 text, stored and notified like the earlier rows.
        /// </summary>
        public string Descrizione11
        {
            get
            {
                return descrizione11;
            }
            set
            {
                this.descrizione11 = value;
                OnPropertyChanged("Descrizione11");
            }
        }
        public string DescrizioneTesto11
        {
            get
            {
                return descrizionetesto11;
            }
            set
            {
                this.descrizionetesto11 = value;
                OnPropertyChanged("DescrizioneTesto11");
            }
        }

        public Nullable<decimal> Quantita11
        {
            get
            {
                return quantita11;
            }
            set
            {
                this.quantita11 = value;
                OnPropertyChanged("Quantita11");
            }
        }
        public Nullable<decimal> Valore11
        {
            get
            {
                return valore11;
            }
            set
            {
                this.valore11 = value;
                OnPropertyChanged("Valore11");
            }
        }
        /// <summary>
        /// Row 11 amount, with no rounding applied by the setter. A value such as 12.345 is kept
        /// with three decimals.
        /// </summary>
        public Nullable<decimal> Importo11
        {
            get
            {
                return importo11;
            }
            set
            {
                this.importo11 = value;
                OnPropertyChanged("Importo11");
            }
        }

        /// <summary>
        /// Row 12 text. Assigning null clears the cell on the next binding update.
        /// </summary>
        public string Descrizione12
        {
            get
            {
                return descrizione12;
            }
            set
            {
                this.descrizione12 = value;
                OnPropertyChanged("Descrizione12");
            }
        }
        public string DescrizioneTesto12
        {
            get
            {
                return descrizionetesto12;
            }
            set
            {
                this.descrizionetesto12 = value;
                OnPropertyChanged("DescrizioneTesto12");
            }
        }

        public Nullable<decimal> Quantita12
        {
            get
            {
                return quantita12;
            }
            set
            {
                this.quantita12 = value;
                OnPropertyChanged("Quantita12");
            }
        }
        public Nullable<decimal> Valore12
        {
            get
            {
                return valore12;
            }
            set
            {
                this.valore12 = value;
                OnPropertyChanged("Valore12");
            }
        }
        /// <summary>
        /// Row 12 amount, with one notification per assignment.
        /// </summary>
        public Nullable<decimal> Importo12
        {
            get
            {
                return importo12;
            }
            set
            {
                this.importo12 = value;
                OnPropertyChanged("Importo12");
            }
        }

        /// <summary>
        /// Row 13 text, paired by suffix with RepartoRC13 and CodiceIva13.
        /// </summary>
        public string Descrizione13
        {
            get
            {
                return descrizione13;
            }
            set
            {
                this.descrizione13 = value;
                OnPropertyChanged("Descrizione13");
            }
        }
        public string DescrizioneTesto13
        {
            get
            {
                return descrizionetesto13;
            }
            set
            {
                this.descrizionetesto13 = value;
                OnPropertyChanged("DescrizioneTesto13");
            }
        }

        public Nullable<decimal> Quantita13
        {
            get
            {
                return quantita13;
            }
            set
            {
                this.quantita13 = value;
                OnPropertyChanged("Quantita13");
            }
        }
        public Nullable<decimal> Valore13
        {
            get
            {
                return valore13;
            }
            set
            {
                this.valore13 = value;
                OnPropertyChanged("Valore13");
            }
        }
        /// <summary>
        /// Row 13 amount. The tax breakdown slots are not filled from this value.
        /// </summary>
        public Nullable<decimal> Importo13
        {
            get
            {
                return importo13;
            }
            set
            {
                this.importo13 = value;
                OnPropertyChanged("Importo13");
            }
        }

        /// <summary>
        /// Row 14 text, independent of the other slot columns.
        /// </summary>
        public string Descrizione14
        {
            get
            {
                return descrizione14;
            }
            set
            {
                this.descrizione14 = value;
                OnPropertyChanged("Descrizione14");
            }
        }
        public string DescrizioneTesto14
        {
            get
            {
                return descrizionetesto14;
            }
            set
            {
                this.descrizionetesto14 = value;
                OnPropertyChanged("DescrizioneTesto14");
            }
        }

        public Nullable<decimal> Quantita14
        {
            get
            {
                return quantita14;
            }
            set
            {
                this.quantita14 = value;
                OnPropertyChanged("Quantita14");
            }
        }
        public Nullable<decimal> Valore14
        {
            get
            {
                return valore14;
            }
            set
            {
                this.valore14 = value;
                OnPropertyChanged("Valore14");
            }
        }
        /// <summary>
        /// Row 14 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo14
        {
            get
            {
                return importo14;
            }
            set
            {
                this.importo14 = value;
                OnPropertyChanged("Importo14");
            }
        }

        /// <summary>
        /// Row 15 text. Property name and notified name both read "Descrizione15".
        /// </summary>
        public string Descrizione15
        {
            get
            {
                return descrizione15;
            }
            set
            {
                this.descrizione15 = value;
                OnPropertyChanged("Descrizione15");
            }
        }
        public string DescrizioneTesto15
        {
            get
            {
                return descrizionetesto15;
            }
            set
            {
                this.descrizionetesto15 = value;
                OnPropertyChanged("DescrizioneTesto15");
            }
        }

        public Nullable<decimal> Quantita15
        {
            get
            {
                return quantita15;
            }
            set
            {
                this.quantita15 = value;
                OnPropertyChanged("Quantita15");
            }
        }
        public Nullable<decimal> Valore15
        {
            get
            {
                return valore15;
            }
            set
            {
                this.valore15 = value;
                OnPropertyChanged("Valore15");
            }
        }
        /// <summary>
        /// Row 15 amount. A template that formats it receives a nullable decimal.
        /// </summary>
        public Nullable<decimal> Importo15
        {
            get
            {
                return importo15;
            }
            set
            {
                this.importo15 = value;
                OnPropertyChanged("Importo15");
            }
        }

        /// <summary>
        /// Row 16 text, held in its own field.
        /// </summary>
        public string Descrizione16
        {
            get
            {
                return descrizione16;
            }
            set
            {
                this.descrizione16 = value;
                OnPropertyChanged("Descrizione16");
            }
        }
        public string DescrizioneTesto16
        {
            get
            {
                return descrizionetesto16;
            }
            set
            {
                this.descrizionetesto16 = value;
                OnPropertyChanged("DescrizioneTesto16");
            }
        }

        public Nullable<decimal> Quantita16
        {
            get
            {
                return quantita16;
            }
            set
            {
                this.quantita16 = value;
                OnPropertyChanged("Quantita16");
            }
        }
        public Nullable<decimal> Valore16
        {
            get
            {
                return valore16;
            }
            set
            {
                this.valore16 = value;
                OnPropertyChanged("Valore16");
            }
        }
        /// <summary>
        /// Row 16 amount. No total is recalculated when it changes.
        /// </summary>
        public Nullable<decimal> Importo16
        {
            get
            {
                return importo16;
            }
            set
            {
                this.importo16 = value;
                OnPropertyChanged("Importo16");
            }
        }

        /// <summary>
        /// Row 17 text, one of the five properties that make up slot 17.
        /// </summary>
        public string Descrizione17
        {
            get
            {
                return descrizione17;
            }
            set
            {
                this.descrizione17 = value;
                OnPropertyChanged("Descrizione17");
            }
        }
        public string DescrizioneTesto17
        {
            get
            {
                return descrizionetesto17;
            }
            set
            {
                this.descrizionetesto17 = value;
                OnPropertyChanged("DescrizioneTesto17");
            }
        }

        public Nullable<decimal> Quantita17
        {
            get
            {
                return quantita17;
            }
            set
            {
                this.quantita17 = value;
                OnPropertyChanged("Quantita17");
            }
        }
        public Nullable<decimal> Valore17
        {
            get
            {
                return valore17;
            }
            set
            {
                this.valore17 = value;
                OnPropertyChanged("Valore17");
            }
        }
        /// <summary>
        /// Row 17 amount, independent of Valore17.
        /// </summary>
        public Nullable<decimal> Importo17
        {
            get
            {
                return importo17;
            }
            set
            {
                this.importo17 = value;
                OnPropertyChanged("Importo17");
            }
        }

        /// <summary>
        /// Row 18 text. Whether an empty row prints is decided by what the caller leaves null here.
        /// </summary>
        public string Descrizione18
        {
            get
            {
                return descrizione18;
            }
            set
            {
                this.descrizione18 = value;
                OnPropertyChanged("Descrizione18");
            }
        }
        public string DescrizioneTesto18
        {
            get
            {
                return descrizionetesto18;
            }
            set
            {
                this.descrizionetesto18 = value;
                OnPropertyChanged("DescrizioneTesto18");
            }
        }

        public Nullable<decimal> Quantita18
        {
            get
            {
                return quantita18;
            }
            set
            {
                this.quantita18 = value;
                OnPropertyChanged("Quantita18");
            }
        }
        public Nullable<decimal> Valore18
        {
            get
            {
                return valore18;
            }
            set
            {
                this.valore18 = value;
                OnPropertyChanged("Valore18");
            }
        }
        /// <summary>
        /// Row 18 amount, stored without a sign or range check.
        /// </summary>
        public Nullable<decimal> Importo18
        {
            get
            {
                return importo18;
            }
            set
            {
                this.importo18 = value;
                OnPropertyChanged("Importo18");
            }
        }

        /// <summary>
        /// Row 19 text, notified as "Descrizione19".
        /// </summary>
        public string Descrizione19
        {
            get
            {
                return descrizione19;
            }
            set
            {
                this.descrizione19 = value;
                OnPropertyChanged("Descrizione19");
            }
        }
        public string DescrizioneTesto19
        {
            get
            {
                return descrizionetesto19;
            }
            set
            {
                this.descrizionetesto19 = value;
                OnPropertyChanged("DescrizioneTesto19");
            }
        }

        public Nullable<decimal> Quantita19
        {
            get
            {
                return quantita19;
            }
            set
            {
                this.quantita19 = value;
                OnPropertyChanged("Quantita19");
            }
        }
        public Nullable<decimal> Valore19
        {
            get
            {
                return valore19;
            }
            set
            {
                this.valore19 = value;
                OnPropertyChanged("Valore19");
            }
        }
        /// <summary>
        /// Row 19 amount. If its quantity and value are left null, it alone carries the printed
        /// figure.
        /// </summary>
        public Nullable<decimal> Importo19
        {
            get
            {
                return importo19;
            }
            set
            {
                this.importo19 = value;
                OnPropertyChanged("Importo19");
            }
        }

        /// <summary>
        /// Row 20 text, independent of DescrizioneTesto20.
        /// </summary>
        public string Descrizione20
        {
            get
            {
                return descrizione20;
            }
            set
            {
                this.descrizione20 = value;
                OnPropertyChanged("Descrizione20");
            }
        }
        public string DescrizioneTesto20
        {
            get
            {
                return descrizionetesto20;
            }
            set
            {
                this.descrizionetesto20 = value;
                OnPropertyChanged("DescrizioneTesto20");
            }
        }

        public Nullable<decimal> Quantita20
        {
            get
            {
                return quantita20;
            }
            set
            {
                this.quantita20 = value;
                OnPropertyChanged("Quantita20");
            }
        }
        public Nullable<decimal> Valore20
        {
            get
            {
                return valore20;
            }
            set
            {
                this.valore20 = value;
                OnPropertyChanged("Valore20");
            }
        }
        /// <summary>
        /// Row 20 amount, not summed by any property of this class.
        /// </summary>
        public Nullable<decimal> Importo20
        {
            get
            {
                return importo20;
            }
            set
            {
                this.importo20 = value;
                OnPropertyChanged("Importo20");
            }
        }

        /// <summary>
        /// Row 21 text marks the midpoint of the slots and behaves like the others.
        /// </summary>
        public string Descrizione21
        {
            get
            {
                return descrizione21;
            }
            set
            {
                this.descrizione21 = value;
                OnPropertyChanged("Descrizione21");
            }
        }
        public string DescrizioneTesto21
        {
            get
            {
                return descrizionetesto21;
            }
            set
            {
                this.descrizionetesto21 = value;
                OnPropertyChanged("DescrizioneTesto21");
            }
        }

        public Nullable<decimal> Quantita21
        {
            get
            {
                return quantita21;
            }
            set
            {
                this.quantita21 = value;
                OnPropertyChanged("Quantita21");
            }
        }
        public Nullable<decimal> Valore21
        {
            get
            {
                return valore21;
            }
            set
            {
                this.valore21 = value;
                OnPropertyChanged("Valore21");
            }
        }
        /// <summary>
        /// Row 21 amount. Reassigning the same value still raises "Importo21".
        /// </summary>
        public Nullable<decimal> Importo21
        {
            get
            {
                return importo21;
            }
            set
            {
                this.importo21 = value;
                OnPropertyChanged("Importo21");
            }
        }

        /// <summary>
        /// Row 22 text, with its own backing field.
        /// </summary>
        public string Descrizione22
        {
            get
            {
                return descrizione22;
            }
            set
            {
                this.descrizione22 = value;
                OnPropertyChanged("Descrizione22");
            }
        }
        public string DescrizioneTesto22
        {
            get
            {
                return descrizionetesto22;
            }
            set
            {
                this.descrizionetesto22 = value;
                OnPropertyChanged("DescrizioneTesto22");
            }
        }

        public Nullable<decimal> Quantita22
        {
            get
            {
                return quantita22;
            }
            set
            {
                this.quantita22 = value;
                OnPropertyChanged("Quantita22");
            }
        }
        public Nullable<decimal> Valore22
        {
            get
            {
                return valore22;
            }
            set
            {
                this.valore22 = value;
                OnPropertyChanged("Valore22");
            }
        }
        /// <summary>
        /// Row 22 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo22
        {
            get
            {
                return importo22;
            }
            set
            {
                this.importo22 = value;
                OnPropertyChanged("Importo22");
            }
        }

        /// <summary>
        /// Row 23 text. A caller filling rows in order must stop at 42, since there is no
        /// Descrizione43.
        /// </summary>
        public string Descrizione23
        {
            get
            {
                return descrizione23;
            }
            set
            {
                this.descrizione23 = value;
                OnPropertyChanged("Descrizione23");
            }
        }
        public string DescrizioneTesto23
        {
            get
            {
                return descrizionetesto23;
            }
            set
            {
                this.descrizionetesto23 = value;
                OnPropertyChanged("DescrizioneTesto23");
            }
        }

        public Nullable<decimal> Quantita23
        {
            get
            {
                return quantita23;
            }
            set
            {
                this.quantita23 = value;
                OnPropertyChanged("Quantita23");
            }
        }
        public Nullable<decimal> Valore23
        {
            get
            {
                return valore23;
            }
            set
            {
                this.valore23 = value;
                OnPropertyChanged("Valore23");
            }
        }
        /// <summary>
        /// Row 23 amount, independent of the totals.
        /// </summary>
        public Nullable<decimal> Importo23
        {
            get
            {
                return importo23;
            }
            set
            {
                this.importo23 = value;
                OnPropertyChanged("Importo23");
            }
        }

        /// <summary>
        /// Row 24 text, notified as "Descrizione24".
        /// </summary>
        public string Descrizione24
        {
            get
            {
                return descrizione24;
            }
            set
            {
                this.descrizione24 = value;
                OnPropertyChanged("Descrizione24");
            }
        }
        public string DescrizioneTesto24
        {
            get
            {
                return descrizionetesto24;
            }
            set
            {
                this.descrizionetesto24 = value;
                OnPropertyChanged("DescrizioneTesto24");
            }
        }

        public Nullable<decimal> Quantita24
        {
            get
            {
                return quantita24;
            }
            set
            {
                this.quantita24 = value;
                OnPropertyChanged("Quantita24");
            }
        }
        public Nullable<decimal> Valore24
        {
            get
            {
                return valore24;
            }
            set
            {
                this.valore24 = value;
                OnPropertyChanged("Valore24");
            }
        }
        /// <summary>
        /// Row 24 amount. Null keeps the cell empty.
        /// </summary>
        public Nullable<decimal> Importo24
        {
            get
            {
                return importo24;
            }
            set
            {
                this.importo24 = value;
                OnPropertyChanged("Importo24");
            }
        }

        /// <summary>
        /// Row 25 text, paired by suffix with RepartoRC25 and CodiceIva25.
        /// </summary>
        public string Descrizione25
        {
            get
            {
                return descrizione25;
            }
            set
            {
                this.descrizione25 = value;
                OnPropertyChanged("Descrizione25");
            }
        }
        public string DescrizioneTesto25
        {
            get
            {
                return descrizionetesto25;
            }
            set
            {
                this.descrizionetesto25 = value;
                OnPropertyChanged("DescrizioneTesto25");
            }
        }

        public Nullable<decimal> Quantita25
        {
            get
            {
                return quantita25;
            }
            set
            {
                this.quantita25 = value;
                OnPropertyChanged("Quantita25");
            }
        }
        public Nullable<decimal> Valore25
        {
            get
            {
                return valore25;
            }
            set
            {
                this.valore25 = value;
                OnPropertyChanged("Valore25");
            }
        }
        /// <summary>
        /// Row 25 amount, with no rounding.
        /// </summary>
        public Nullable<decimal> Importo25
        {
            get
            {
                return importo25;
            }
            set
            {
                this.importo25 = value;
                OnPropertyChanged("Importo25");
            }
        }

        /// <summary>
        /// Row 26 text, held separately from DescrizioneTesto26.
        /// </summary>
        public string Descrizione26
        {
            get
            {
                return descrizione26;
            }
            set
            {
                this.descrizione26 = value;
                OnPropertyChanged("Descrizione26");
            }
        }
        public string DescrizioneTesto26
        {
            get
            {
                return descrizionetesto26;
            }
            set
            {
                this.descrizionetesto26 = value;
                OnPropertyChanged("DescrizioneTesto26");
            }
        }

        public Nullable<decimal> Quantita26
        {
            get
            {
                return quantita26;
            }
            set
            {
                this.quantita26 = value;
                OnPropertyChanged("Quantita26");
            }
        }
        public Nullable<decimal> Valore26
        {
            get
            {
                return valore26;
            }
            set
            {
                this.valore26 = value;
                OnPropertyChanged("Valore26");
            }
        }
        /// <summary>
        /// Row 26 amount, stored and notified only.
        /// </summary>
        public Nullable<decimal> Importo26
        {
            get
            {
                return importo26;
            }
            set
            {
                this.importo26 = value;
                OnPropertyChanged("Importo26");
            }
        }

        /// <summary>
        /// Row 27 text, stored and notified with no side effects.
        /// </summary>
        public string Descrizione27
        {
            get
            {
                return descrizione27;
            }
            set
            {
                this.descrizione27 = value;
                OnPropertyChanged("Descrizione27");
            }
        }
        public string DescrizioneTesto27
        {
            get
            {
                return descrizionetesto27;
            }
            set
            {
                this.descrizionetesto27 = value;
                OnPropertyChanged("DescrizioneTesto27");
            }
        }

        public Nullable<decimal> Quantita27
        {
            get
            {
                return quantita27;
            }
            set
            {
                this.quantita27 = value;
                OnPropertyChanged("Quantita27");
            }
        }
        public Nullable<decimal> Valore27
        {
            get
            {
                return valore27;
            }
            set
            {
                this.valore27 = value;
                OnPropertyChanged("Valore27");
            }
        }
        /// <summary>
        /// Row 27 amount, independent of Quantita27.
        /// </summary>
        public Nullable<decimal> Importo27
        {
            get
            {
                return importo27;
            }
            set
            {
                this.importo27 = value;
                OnPropertyChanged("Importo27");
            }
        }

        /// <summary>
        /// Row 28 text. A caller overflowing the slot count has to start a new instance for the
        /// next page.
        /// </summary>
        public string Descrizione28
        {
            get
            {
                return descrizione28;
            }
            set
            {
                this.descrizione28 = value;
                OnPropertyChanged("Descrizione28");
            }
        }
        public string DescrizioneTesto28
        {
            get
            {
                return descrizionetesto28;
            }
            set
            {
                this.descrizionetesto28 = value;
                OnPropertyChanged("DescrizioneTesto28");
            }
        }

        public Nullable<decimal> Quantita28
        {
            get
            {
                return quantita28;
            }
            set
            {
                this.quantita28 = value;
                OnPropertyChanged("Quantita28");
            }
        }
        public Nullable<decimal> Valore28
        {
            get
            {
                return valore28;
            }
            set
            {
                this.valore28 = value;
                OnPropertyChanged("Valore28");
            }
        }
        /// <summary>
        /// Row 28 amount. No total refresh follows.
        /// </summary>
        public Nullable<decimal> Importo28
        {
            get
            {
                return importo28;
            }
            set
            {
                this.importo28 = value;
                OnPropertyChanged("Importo28");
            }
        }

        /// <summary>
        /// Row 29 text, notified as "Descrizione29".
        /// </summary>
        public string Descrizione29
        {
            get
            {
                return descrizione29;
            }
            set
            {
                this.descrizione29 = value;
                OnPropertyChanged("Descrizione29");
            }
        }
        public string DescrizioneTesto29
        {
            get
            {
                return descrizionetesto29;
            }
            set
            {
                this.descrizionetesto29 = value;
                OnPropertyChanged("DescrizioneTesto29");
            }
        }

        public Nullable<decimal> Quantita29
        {
            get
            {
                return quantita29;
            }
            set
            {
                this.quantita29 = value;
                OnPropertyChanged("Quantita29");
            }
        }
        public Nullable<decimal> Valore29
        {
            get
            {
                return valore29;
            }
            set
            {
                this.valore29 = value;
                OnPropertyChanged("Valore29");
            }
        }
        /// <summary>
        /// Row 29 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo29
        {
            get
            {
                return importo29;
            }
            set
            {
                this.importo29 = value;
                OnPropertyChanged("Importo29");
            }
        }

        /// <summary>
        /// Row 30 text, held in its own field.
        /// </summary>
        public string Descrizione30
        {
            get
            {
                return descrizione30;
            }
            set
            {
                this.descrizione30 = value;
                OnPropertyChanged("Descrizione30");
            }
        }
        public string DescrizioneTesto30
        {
            get
            {
                return descrizionetesto30;
            }
            set
            {
                this.descrizionetesto30 = value;
                OnPropertyChanged("DescrizioneTesto30");
            }
        }

        public Nullable<decimal> Quantita30
        {
            get
            {
                return quantita30;
            }
            set
            {
                this.quantita30 = value;
                OnPropertyChanged("Quantita30");
            }
        }
        public Nullable<decimal> Valore30
        {
            get
            {
                return valore30;
            }
            set
            {
                this.valore30 = value;
                OnPropertyChanged("Valore30");
            }
        }
        /// <summary>
        /// Row 30 amount, independent of the breakdown slots.
        /// </summary>
        public Nullable<decimal> Importo30
        {
            get
            {
                return importo30;
            }
            set
            {
                this.importo30 = value;
                OnPropertyChanged("Importo30");
            }
        }

        /// <summary>
        /// Row 31 text, one of the five properties of slot 31.
        /// </summary>
        public string Descrizione31
        {
            get
            {
                return descrizione31;
            }
            set
            {
                this.descrizione31 = value;
                OnPropertyChanged("Descrizione31");
            }
        }
        public string DescrizioneTesto31
        {
            get
            {
                return descrizionetesto31;
            }
            set
            {
                this.descrizionetesto31 = value;
                OnPropertyChanged("DescrizioneTesto31");
            }
        }

        public Nullable<decimal> Quantita31
        {
            get
            {
                return quantita31;
            }
            set
            {
                this.quantita31 = value;
                OnPropertyChanged("Quantita31");
            }
        }
        public Nullable<decimal> Valore31
        {
            get
            {
                return valore31;
            }
            set
            {
                this.valore31 = value;
                OnPropertyChanged("Valore31");
            }
        }
        /// <summary>
        /// Row 31 amount, with one notification per assignment.
        /// </summary>
        public Nullable<decimal> Importo31
        {
            get
            {
                return importo31;
            }
            set
            {
                this.importo31 = value;
                OnPropertyChanged("Importo31");
            }
        }

        /// <summary>
        /// Row 32 text, independent of DescrizioneTesto32.
        /// </summary>
        public string Descrizione32
        {
            get
            {
                return descrizione32;
            }
            set
            {
                this.descrizione32 = value;
                OnPropertyChanged("Descrizione32");
            }
        }
        public string DescrizioneTesto32
        {
            get
            {
                return descrizionetesto32;
            }
            set
            {
                this.descrizionetesto32 = value;
                OnPropertyChanged("DescrizioneTesto32");
            }
        }

        public Nullable<decimal> Quantita32
        {
            get
            {
                return quantita32;
            }
            set
            {
                this.quantita32 = value;
                OnPropertyChanged("Quantita32");
            }
        }
        public Nullable<decimal> Valore32
        {
            get
            {
                return valore32;
            }
            set
            {
                this.valore32 = value;
                OnPropertyChanged("Valore32");
            }
        }
        /// <summary>
        /// Row 32 amount, not validated.
        /// </summary>
        public Nullable<decimal> Importo32
        {
            get
            {
                return importo32;
            }
            set
            {
                this.importo32 = value;
                OnPropertyChanged("Importo32");
            }
        }

        /// <summary>
        /// Row 33 text, notified as "Descrizione33".
        /// </summary>
        public string Descrizione33
        {
            get
            {
                return descrizione33;
            }
            set
            {
                this.descrizione33 = value;
                OnPropertyChanged("Descrizione33");
            }
        }
        public string DescrizioneTesto33
        {
            get
            {
                return descrizionetesto33;
            }
            set
            {
                this.descrizionetesto33 = value;
                OnPropertyChanged("DescrizioneTesto33");
            }
        }

        public Nullable<decimal> Quantita33
        {
            get
            {
                return quantita33;
            }
            set
            {
                this.quantita33 = value;
                OnPropertyChanged("Quantita33");
            }
        }
        public Nullable<decimal> Valore33
        {
            get
            {
                return valore33;
            }
            set
            {
                this.valore33 = value;
                OnPropertyChanged("Valore33");
            }
        }
        /// <summary>
        /// Row 33 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo33
        {
            get
            {
                return importo33;
            }
            set
            {
                this.importo33 = value;
                OnPropertyChanged("Importo33");
            }
        }

        /// <summary>
        /// Row 34 text, paired by suffix with RepartoRC34.
        /// </summary>
        public string Descrizione34
        {
            get
            {
                return descrizione34;
            }
            set
            {
                this.descrizione34 = value;
                OnPropertyChanged("Descrizione34");
            }
        }
        public string DescrizioneTesto34
        {
            get
            {
                return descrizionetesto34;
            }
            set
            {
                this.descrizionetesto34 = value;
                OnPropertyChanged("DescrizioneTesto34");
            }
        }

        public Nullable<decimal> Quantita34
        {
            get
            {
                return quantita34;
            }
            set
            {
                this.quantita34 = value;
                OnPropertyChanged("Quantita34");
            }
        }
        public Nullable<decimal> Valore34
        {
            get
            {
                return valore34;
            }
            set
            {
                this.valore34 = value;
                OnPropertyChanged("Valore34");
            }
        }
        /// <summary>
        /// Row 34 amount, independent of Valore34.
        /// </summary>
        public Nullable<decimal> Importo34
        {
            get
            {
                return importo34;
            }
            set
            {
                this.importo34 = value;
                OnPropertyChanged("Importo34");
            }
        }

        /// <summary>
        /// Row 35 text, held in its own field.
        /// </summary>
        public string Descrizione35
        {
            get
            {
                return descrizione35;
            }
            set
            {
                this.descrizione35 = value;
                OnPropertyChanged("Descrizione35");
            }
        }
        public string DescrizioneTesto35
        {
            get
            {
                return descrizionetesto35;
            }
            set
            {
                this.descrizionetesto35 = value;
                OnPropertyChanged("DescrizioneTesto35");
            }
        }

        public Nullable<decimal> Quantita35
        {
            get
            {
                return quantita35;
            }
            set
            {
                this.quantita35 = value;
                OnPropertyChanged("Quantita35");
            }
        }
        public Nullable<decimal> Valore35
        {
            get
            {
                return valore35;
            }
            set
            {
                this.valore35 = value;
                OnPropertyChanged("Valore35");
            }
        }
        /// <summary>
        /// Row 35 amount. Null leaves the cell empty.
        /// </summary>
        public Nullable<decimal> Importo35
        {
            get
            {
                return importo35;
            }
            set
            {
                this.importo35 = value;
                OnPropertyChanged("Importo35");
            }
        }

        /// <summary>
        /// Row 36 text, stored and notified only.
        /// </summary>
        public string Descrizione36
        {
            get
            {
                return descrizione36;
            }
            set
            {
                this.descrizione36 = value;
                OnPropertyChanged("Descrizione36");
            }
        }
        public string DescrizioneTesto36
        {
            get
            {
                return descrizionetesto36;
            }
            set
            {
                this.descrizionetesto36 = value;
                OnPropertyChanged("DescrizioneTesto36");
            }
        }

        public Nullable<decimal> Quantita36
        {
            get
            {
                return quantita36;
            }
            set
            {
                this.quantita36 = value;
                OnPropertyChanged("Quantita36");
            }
        }
        public Nullable<decimal> Valore36
        {
            get
            {
                return valore36;
            }
            set
            {
                this.valore36 = value;
                OnPropertyChanged("Valore36");
            }
        }
        /// <summary>
        /// Row 36 amount, not included in any total here.
        /// </summary>
        public Nullable<decimal> Importo36
        {
            get
            {
                return importo36;
            }
            set
            {
                this.importo36 = value;
                OnPropertyChanged("Importo36");
            }
        }

        /// <summary>
        /// Row 37 text, notified as "Descrizione37".
        /// </summary>
        public string Descrizione37
        {
            get
            {
                return descrizione37;
            }
            set
            {
                this.descrizione37 = value;
                OnPropertyChanged("Descrizione37");
            }
        }
        public string DescrizioneTesto37
        {
            get
            {
                return descrizionetesto37;
            }
            set
            {
                this.descrizionetesto37 = value;
                OnPropertyChanged("DescrizioneTesto37");
            }
        }

        public Nullable<decimal> Quantita37
        {
            get
            {
                return quantita37;
            }
            set
            {
                this.quantita37 = value;
                OnPropertyChanged("Quantita37");
            }
        }
        public Nullable<decimal> Valore37
        {
            get
            {
                return valore37;
            }
            set
            {
                this.valore37 = value;
                OnPropertyChanged("Valore37");
            }
        }
        /// <summary>
        /// Row 37 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo37
        {
            get
            {
                return importo37;
            }
            set
            {
                this.importo37 = value;
                OnPropertyChanged("Importo37");
            }
        }

        /// <summary>
        /// Row 38 text, independent of DescrizioneTesto38.
        /// </summary>
        public string Descrizione38
        {
            get
            {
                return descrizione38;
            }
            set
            {
                this.descrizione38 = value;
                OnPropertyChanged("Descrizione38");
            }
        }
        public string DescrizioneTesto38
        {
            get
            {
                return descrizionetesto38;
            }
            set
            {
                this.descrizionetesto38 = value;
                OnPropertyChanged("DescrizioneTesto38");
            }
        }

        public Nullable<decimal> Quantita38
        {
            get
            {
                return quantita38;
            }
            set
            {
                this.quantita38 = value;
                OnPropertyChanged("Quantita38");
            }
        }
        public Nullable<decimal> Valore38
        {
            get
            {
                return valore38;
            }
            set
            {
                this.valore38 = value;
                OnPropertyChanged("Valore38");
            }
        }
        /// <summary>
        /// Row 38 amount, with no sign check.
        /// </summary>
        public Nullable<decimal> Importo38
        {
            get
            {
                return importo38;
            }
            set
            {
                this.importo38 = value;
                OnPropertyChanged("Importo38");
            }
        }

        /// <summary>
        /// Row 39 text, held in its own field.
        /// </summary>
        public string Descrizione39
        {
            get
            {
                return descrizione39;
            }
            set
            {
                this.descrizione39 = value;
                OnPropertyChanged("Descrizione39");
            }
        }
        public string DescrizioneTesto39
        {
            get
            {
                return descrizionetesto39;
            }
            set
            {
                this.descrizionetesto39 = value;
                OnPropertyChanged("DescrizioneTesto39");
            }
        }

        public Nullable<decimal> Quantita39
        {
            get
            {
                return quantita39;
            }
            set
            {
                this.quantita39 = value;
                OnPropertyChanged("Quantita39");
            }
        }
        public Nullable<decimal> Valore39
        {
            get
            {
                return valore39;
            }
            set
            {
                this.valore39 = value;
                OnPropertyChanged("Valore39");
            }
        }
        /// <summary>
        /// Row 39 amount, independent of the totals.
        /// </summary>
        public Nullable<decimal> Importo39
        {
            get
            {
                return importo39;
            }
            set
            {
                this.importo39 = value;
                OnPropertyChanged("Importo39");
            }
        }

        /// <summary>
        /// Row 40 text, paired by suffix with RepartoRC40 and CodiceIva40.
        /// </summary>
        public string Descrizione40
        {
            get
            {
                return descrizione40;
            }
            set
            {
                this.descrizione40 = value;
                OnPropertyChanged("Descrizione40");
            }
        }
        public string DescrizioneTesto40
        {
            get
            {
                return descrizionetesto40;
            }
            set
            {
                this.descrizionetesto40 = value;
                OnPropertyChanged("DescrizioneTesto40");
            }
        }

        public Nullable<decimal> Quantita40
        {
            get
            {
                return quantita40;
            }
            set
            {
                this.quantita40 = value;
                OnPropertyChanged("Quantita40");
            }
        }
        public Nullable<decimal> Valore40
        {
            get
            {
                return valore40;
            }
            set
            {
                this.valore40 = value;
                OnPropertyChanged("Valore40");
            }
        }
        /// <summary>
        /// Row 40 amount, stored and notified only.
        /// </summary>
        public Nullable<decimal> Importo40
        {
            get
            {
                return importo40;
            }
            set
            {
                this.importo40 = value;
                OnPropertyChanged("Importo40");
            }
        }

        /// <summary>
        /// Row 41 text, notified as "Descrizione41".
        /// </summary>
        public string Descrizione41
        {
            get
            {
                return descrizione41;
            }
            set
            {
                this.descrizione41 = value;
                OnPropertyChanged("Descrizione41");
            }
        }
        public string DescrizioneTesto41
        {
            get
            {
                return descrizionetesto41;
            }
            set
            {
                this.descrizionetesto41 = value;
                OnPropertyChanged("DescrizioneTesto41");
            }
        }

        public Nullable<decimal> Quantita41
        {
            get
            {
                return quantita41;
            }
            set
            {
                this.quantita41 = value;
                OnPropertyChanged("Quantita41");
            }
        }
        public Nullable<decimal> Valore41
        {
            get
            {
                return valore41;
            }
            set
            {
                this.valore41 = value;
                OnPropertyChanged("Valore41");
            }
        }
        /// <summary>
        /// Row 41 amount, stored as given.
        /// </summary>
        public Nullable<decimal> Importo41
        {
            get
            {
                return importo41;
            }
            set
            {
                this.importo41 = value;
                OnPropertyChanged("Importo41");
            }
        }

        /// <summary>
        /// Row 42 is the last slot. Lines beyond it cannot be placed on this instance.
        /// </summary>
        public string Descrizione42
        {
            get
            {
                return descrizione42;
            }
            set
            {
                this.descrizione42 = value;
                OnPropertyChanged("Descrizione42");
            }
        }
        public string DescrizioneTesto42
        {
            get
            {
                return descrizionetesto42;
            }
            set
            {
                this.descrizionetesto42 = value;
                OnPropertyChanged("DescrizioneTesto42");
            }
        }

        public Nullable<decimal> Quantita42
        {
            get
            {
                return quantita42;
            }
            set
            {
                this.quantita42 = value;
                OnPropertyChanged("Quantita42");
            }
        }
        public Nullable<decimal> Valore42
        {
            get
            {
                return valore42;
            }
            set
            {
                this.valore42 = value;
                OnPropertyChanged("Valore42");
            }
        }
        /// <summary>
        /// Row 42 amount, notified as "Importo42". It is the final line-item property.
        /// </summary>
        public Nullable<decimal> Importo42
        {
            get
            {
                return importo42;
            }
            set
            {
                this.importo42 = value;
                OnPropertyChanged("Importo42");
            }
        }


        /// <summary>
        /// The RepartoRC slots are auto-properties. They default to 0 and their setters call no
        /// OnPropertyChanged, so a binding already showing one of them does not refresh when it is
        /// reassigned.
        /// </summary>
        public int RepartoRC01 { get; set; }

        public int RepartoRC02 { get; set; }

        public int RepartoRC03 { get; set; }

        public int RepartoRC04 { get; set; }

        public int RepartoRC05 { get; set; }

        public int RepartoRC06 { get; set; }

        public int RepartoRC07 { get; set; }

        public int RepartoRC08 { get; set; }

        public int RepartoRC09 { get; set; }

        public int RepartoRC10 { get; set; }

        public int RepartoRC11 { get; set; }

        public int RepartoRC12 { get; set; }

        public int RepartoRC13 { get; set; }

        public int RepartoRC14 { get; set; }

        public int RepartoRC15 { get; set; }

        public int RepartoRC16 { get; set; }

        public int RepartoRC17 { get; set; }

        public int RepartoRC18 { get; set; }

        public int RepartoRC19 { get; set; }

        public int RepartoRC20 { get; set; }

        public int RepartoRC21 { get; set; }

        public int RepartoRC22 { get; set; }

        public int RepartoRC23 { get; set; }

        public int RepartoRC24 { get; set; }

        public int RepartoRC25 { get; set; }

        public int RepartoRC26 { get; set; }

        public int RepartoRC27 { get; set; }

        public int RepartoRC28 { get; set; }

        public int RepartoRC29 { get; set; }

        public int RepartoRC30 { get; set; }

        public int RepartoRC31 { get; set; }

        public int RepartoRC32 { get; set; }

        public int RepartoRC33 { get; set; }

        public int RepartoRC34 { get; set; }

        public int RepartoRC35 { get; set; }

        public int RepartoRC36 { get; set; }

        public int RepartoRC37 { get; set; }

        public int RepartoRC38 { get; set; }

        public int RepartoRC39 { get; set; }

        public int RepartoRC40 { get; set; }

        public int RepartoRC41 { get; set; }

        /// <summary>
        /// Last RepartoRC slot, matching row 42 by suffix only.
        /// </summary>
        public int RepartoRC42 { get; set; }

        /// <summary>
        /// The CodiceIva slots are auto-properties that default to null and raise no notification.
        /// A template reading them sees whatever value they held when it read them.
        /// </summary>
        public string CodiceIva01 { get; set; }

        public string CodiceIva02 { get; set; }

        public string CodiceIva03 { get; set; }

        public string CodiceIva04 { get; set; }

        public string CodiceIva05 { get; set; }

        public string CodiceIva06 { get; set; }

        public string CodiceIva07 { get; set; }

        public string CodiceIva08 { get; set; }

        public string CodiceIva09 { get; set; }

        public string CodiceIva10 { get; set; }

        public string CodiceIva11 { get; set; }

        public string CodiceIva12 { get; set; }

        public string CodiceIva13 { get; set; }

        public string CodiceIva14 { get; set; }

        public string CodiceIva15 { get; set; }

        public string CodiceIva16 { get; set; }

        public string CodiceIva17 { get; set; }

        public string CodiceIva18 { get; set; }

        public string CodiceIva19 { get; set; }

        public string CodiceIva20 { get; set; }

        public string CodiceIva21 { get; set; }

        public string CodiceIva22 { get; set; }

        public string CodiceIva23 { get; set; }

        public string CodiceIva24 { get; set; }

        public string CodiceIva25 { get; set; }

        public string CodiceIva26 { get; set; }

        public string CodiceIva27 { get; set; }

        public string CodiceIva28 { get; set; }

        public string CodiceIva29 { get; set; }

        public string CodiceIva30 { get; set; }

        public string CodiceIva31 { get; set; }

        public string CodiceIva32 { get; set; }

        public string CodiceIva33 { get; set; }

        public string CodiceIva34 { get; set; }

        public string CodiceIva35 { get; set; }

        public string CodiceIva36 { get; set; }

        public string CodiceIva37 { get; set; }

        public string CodiceIva38 { get; set; }

        public string CodiceIva39 { get; set; }

        public string CodiceIva40 { get; set; }

        public string CodiceIva41 { get; set; }

        /// <summary>
        /// Last CodiceIva slot, matching row 42 by suffix.
        /// </summary>
        public string CodiceIva42 { get; set; }

        /// <summary>
        /// TassaSoggiorno is supplied by the caller and is not added into TotaleComplessivo by this
        /// class.
        /// </summary>
        public Nullable<decimal> TassaSoggiorno
        {
            get
            {
                return tassasoggiorno;
            }
            set
            {
                this.tassasoggiorno = value;
                OnPropertyChanged("TassaSoggiorno");
            }
        }

        /// <summary>
        /// Set directly by callers. It is not derived from the Importo slots, so keeping it
        /// consistent with them is the caller's job.
        /// </summary>
        public Nullable<decimal> TotaleComplessivo
        {
            get
            {
                return totalecomplessivo;
            }
            set
            {
                this.totalecomplessivo = value;
                OnPropertyChanged("TotaleComplessivo");
            }
        }

        /// <summary>
        /// Sconto is stored as given. Nothing here subtracts it from any total.
        /// </summary>
        public Nullable<decimal> Sconto
        {
            get
            {
                return sconto;
            }
            set
            {
                this.sconto = value;
                OnPropertyChanged("Sconto");
            }
        }
        /// <summary>
        /// Acconto is stored only and does not affect NettoAPagare, which subtracts CaparraDeposito
        /// alone.
        /// </summary>
        public Nullable<decimal> Acconto
        {
            get
            {
                return acconto;
            }
            set
            {
                this.acconto = value;
                OnPropertyChanged("Acconto");
            }
        }

        /// <summary>
        /// CaparraDeposito is one of the two inputs NettoAPagare reads. For example, 30.00 here
        /// with TotaleDocumento 180.00 makes NettoAPagare 150.00.
        /// </summary>
        public Nullable<decimal> CaparraDeposito
        {
            get
            {
                return caparradeposito;
            }
            set
            {
                this.caparradeposito = value;
                OnPropertyChanged("CaparraDeposito");
            }
        }

        /// <summary>
        /// The setter stores and notifies ImportoBonus first, then assigns VisibilitaBonus, so it
        /// produces two notifications in that order.
        /// </summary>
        public Nullable<decimal> ImportoBonus
        {
            get
            {
                return importobonus;
            }
            set
            {
                importobonus = value;
                OnPropertyChanged("ImportoBonus");
                // A true result gives Hidden, which keeps the bonus area's layout space, unlike
                // the Collapsed used for the fiscal rows. A false result gives Visible.
                if (importobonus.IsNullOrZero())
                    VisibilitaBonus = Visibility.Hidden;
                else
                    VisibilitaBonus = Visibility.Visible;
            }
        }

        /// <summary>
        /// A direct assignment holds only until ImportoBonus is set again, because that setter
        /// recomputes it.
        /// </summary>
        public Visibility VisibilitaBonus
        {
            get
            {
                return visibilitabonus;
            }
            set
            {
                this.visibilitabonus = value;
                OnPropertyChanged("VisibilitaBonus");
            }
        }
        /// <summary>
        /// TotaleDaIncassare is a stored value set by the caller and is separate from the computed
        /// NettoAPagare, so the two can differ.
        /// </summary>
        public Nullable<decimal> TotaleDaIncassare
        {
            get
            {
                return totaledaincassare;
            }
            set
            {
                this.totaledaincassare = value;
                OnPropertyChanged("TotaleDaIncassare");
            }
        }
        /// <summary>
        /// TotaleDocumento is the other input NettoAPagare reads. Setting it to null makes
        /// NettoAPagare null.
        /// </summary>
        public Nullable<decimal> TotaleDocumento
        {
            get
            {
                return totaledocumento;
            }
            set
            {
                this.totaledocumento = value;
                OnPropertyChanged("TotaleDocumento");
            }
        }
        /// <summary>
        /// CorrispettivoNonPagato is stored and notified only, with no link to the other totals.
        /// </summary>
        public Nullable<decimal> CorrispettivoNonPagato
        {
            get
            {
                return corrispettivononpagato;
            }
            set
            {
                this.corrispettivononpagato = value;
                OnPropertyChanged("CorrispettivoNonPagato");
            }
        }
        /// <summary>
        /// Note1 to Note4 use unpadded suffixes, unlike the two-digit line slots.
        /// </summary>
        public string Note1
        {
            get
            {
                return note1;
            }
            set
            {
                this.note1 = value;
                OnPropertyChanged("Note1");
            }
        }
        public string Note2
        {
            get
            {
                return note2;
            }
            set
            {
                this.note2 = value;
                OnPropertyChanged("Note2");
            }
        }
        public string Note3
        {
            get
            {
                return note3;
            }
            set
            {
                this.note3 = value;
                OnPropertyChanged("Note3");
            }
        }
        public string Note4
        {
            get
            {
                return note4;
            }
            set
            {
                this.note4 = value;
                OnPropertyChanged("Note4");
            }
        }
        /// <summary>
        /// Breakdown slot 1. Its suffix pairs it with Imposta1, Aliquota1 and swOmaggio1, and
        /// nothing checks that the four agree.
        /// </summary>
        public Nullable<decimal> Imponibile1
        {
            get
            {
                return imponibile1;
            }
            set
            {
                this.imponibile1 = value;
                OnPropertyChanged("Imponibile1");
            }
        }
        public Nullable<decimal> Imponibile2
        {
            get
            {
                return imponibile2;
            }
            set
            {
                this.imponibile2 = value;
                OnPropertyChanged("Imponibile2");
            }
        }
        public Nullable<decimal> Imponibile3
        {
            get
            {
                return imponibile3;
            }
            set
            {
                this.imponibile3 = value;
                OnPropertyChanged("Imponibile3");
            }
        }
        public Nullable<decimal> Imponibile4
        {
            get
            {
                return imponibile4;
            }
            set
            {
                this.imponibile4 = value;
                OnPropertyChanged("Imponibile4");
            }
        }
        /// <summary>
        /// Imposta1 is not computed from Imponibile1 and Aliquota1. For example, Imponibile1 100.00
        /// with Aliquota1 "10" still needs Imposta1 10.00 assigned by the caller.
        /// </summary>
        public Nullable<decimal> Imposta1
        {
            get
            {
                return imposta1;
            }
            set
            {
                this.imposta1 = value;
                OnPropertyChanged("Imposta1");
            }
        }
        public Nullable<decimal> Imposta2
        {
            get
            {
                return imposta2;
            }
            set
            {
                this.imposta2 = value;
                OnPropertyChanged("Imposta2");
            }
        }
        public Nullable<decimal> Imposta3
        {
            get
            {
                return imposta3;
            }
            set
            {
                this.imposta3 = value;
                OnPropertyChanged("Imposta3");
            }
        }
        public Nullable<decimal> Imposta4
        {
            get
            {
                return imposta4;
            }
            set
            {
                this.imposta4 = value;
                OnPropertyChanged("Imposta4");
            }
        }
        /// <summary>
        /// Aliquota1 is a string, so the class does no parsing or arithmetic with it.
        /// </summary>
        public string Aliquota1
        {
            get
            {
                return aliquota1;
            }
            set
            {
                this.aliquota1 = value;
                OnPropertyChanged("Aliquota1");
            }
        }
        public string Aliquota2
        {
            get
            {
                return aliquota2;
            }
            set
            {
                this.aliquota2 = value;
                OnPropertyChanged("Aliquota2");
            }
        }
        public string Aliquota3
        {
            get
            {
                return aliquota3;
            }
            set
            {
                this.aliquota3 = value;
                OnPropertyChanged("Aliquota3");
            }
        }
        public string Aliquota4
        {
            get
            {
                return aliquota4;
            }
            set
            {
                this.aliquota4 = value;
                OnPropertyChanged("Aliquota4");
            }
        }

        /// <summary>
        /// The property names start with lowercase "sw", and the notified names match that casing
        /// exactly.
        /// </summary>
        public bool swOmaggio1
        {
            get
            {
                return swomaggio1;
            }
            set
            {
                this.swomaggio1 = value;
                OnPropertyChanged("swOmaggio1");
            }
        }

        public bool swOmaggio2
        {
            get
            {
                return swomaggio2;
            }
            set
            {
                this.swomaggio2 = value;
                OnPropertyChanged("swOmaggio2");
            }
        }

        public bool swOmaggio3
        {
            get
            {
                return swomaggio3;
            }
            set
            {
                this.swomaggio3 = value;
                OnPropertyChanged("swOmaggio3");
            }
        }

        public bool swOmaggio4
        {
            get
            {
                return swomaggio4;
            }
            set
            {
                this.swomaggio4 = value;
                OnPropertyChanged("swOmaggio4");
            }
        }

        /// <summary>
        /// TotaleImponibile is stored and is not recomputed from Imponibile1 to Imponibile4.
        /// </summary>
        public Nullable<decimal> TotaleImponibile
        {
            get
            {
                return totaleimponibile;
            }
            set
            {
                this.totaleimponibile = value;
                OnPropertyChanged("TotaleImponibile");
            }
        }
        /// <summary>
        /// TotaleImposta is stored and is not recomputed from Imposta1 to Imposta4.
        /// </summary>
        public Nullable<decimal> TotaleImposta
        {
            get
            {
                return totaleimposta;
            }
            set
            {
                this.totaleimposta = value;
                OnPropertyChanged("TotaleImposta");
            }
        }
        /// <summary>
        /// NotePagina is separate from Note1 to Note4, with its own notification.
        /// </summary>
        public string NotePagina
        {
            get
            {
                return notepagina;
            }
            set
            {
                this.notepagina = value;
                OnPropertyChanged("NotePagina");
            }
        }

        /// <summary>
        /// Amount still to pay once the deposit is taken off the document total. With no deposit it
        /// returns the document total unchanged. Nullable decimal arithmetic is lifted, so a null
        /// TotaleDocumento gives null either way. Example: a total of 250.00 with a deposit of
        /// 50.00 gives 200.00. Because this property is computed, it raises no change notification
        /// of bridator own; only the setters of the values it reads do.
        /// </summary>
        public Nullable<decimal> NettoAPagare
        {
            get
            {
                // A deposit of 0.00 is not null, so it takes the subtraction path and gives the
                // same total. A deposit larger than the total gives a negative result: 100.00
                // minus 150.00 gives -50.00, since nothing clamps the value.
                if (this.CaparraDeposito == null)
                    return this.TotaleDocumento;
                else
                    return this.TotaleDocumento - this.CaparraDeposito;
            }
        }

        /// <summary>
        /// Company fields are set one by one, and NomeAzienda does not fill the address or fiscal
        /// fields.
        /// </summary>
        public string NomeAzienda
        {
            get
            {
                return nomeazienda;
            }
            set
            {
                this.nomeazienda = value;
                OnPropertyChanged("NomeAzienda");
            }
        }
        public string IndirizzoAzienda
        {
            get
            {
                return indirizzoazienda;
            }
            set
            {
                this.indirizzoazienda = value;
                OnPropertyChanged("IndirizzoAzienda");
            }
        }
        public string ComuneAzienda
        {
            get
            {
                return comuneazienda;
            }
            set
            {
                this.comuneazienda = value;
                OnPropertyChanged("ComuneAzienda");
            }
        }
        public string TelefonoAzienda
        {
            get
            {
                return telefonoazienda;
            }
            set
            {
                this.telefonoazienda = value;
                OnPropertyChanged("TelefonoAzienda");
            }
        }
        /// <summary>
        /// DatiFiscaliAzienda is a single string, so any layout of the fiscal data is built by the
        /// caller.
        /// </summary>
        public string DatiFiscaliAzienda
        {
            get
            {
                return datifiscaliazienda;
            }
            set
            {
                this.datifiscaliazienda = value;
                OnPropertyChanged("DatiFiscaliAzienda");
            }
        }

        /// <summary>
        /// An auto-property that stays null until assigned. Adding or removing items raises the
        /// collection's own change events, but replacing the whole collection raises no property
        /// notification.
        /// </summary>
        public ObservableCollection<RegistratoreCassaIncasso> ListaIncassi { get; set; }

        /// <summary>
        /// Kept as a string, so the print timestamp is formatted by the caller before it is
        /// assigned.
        /// </summary>
        public string DataOraStampa { get; set; }

        /// <summary>
        /// InvioEmail is an auto-property with no notification and no logic reading it here.
        /// </summary>
        public string InvioEmail { get; set; }

        /// <summary>
        /// AmmontareMance is a nullable decimal auto-property. It is not part of NettoAPagare or
        /// any stored total.
        /// </summary>
        public Nullable<decimal> AmmontareMance { get; set; }

        /// <summary>
        /// Neither constructor assigns CodiceLingua, even when a Lingue is passed, so it stays null
        /// unless a caller sets it.
        /// </summary>
        public string CodiceLingua { get; set; }
        /// <summary>
        /// Traduzione1 to Traduzione12 are auto-properties filled by the constructors. Reassigning
        /// one later raises no notification, so an already bound label keeps its old text.
        /// </summary>
        public string Traduzione1 { get; set; }
        public string Traduzione2 { get; set; }
        public string Traduzione3 { get; set; }
        public string Traduzione4 { get; set; }
        public string Traduzione5 { get; set; }
        public string Traduzione6 { get; set; }
        public string Traduzione7 { get; set; }
        public string Traduzione8 { get; set; }
        public string Traduzione9 { get; set; }
        public string Traduzione10 { get; set; }
        public string Traduzione11 { get; set; }
        public string Traduzione12 { get; set; }
        #endregion
        #region Costruttori
        /// <summary>
        /// Fills all twelve labels with the Italian defaults and leaves every other property at its
        /// type default.
        /// </summary>
        public ContiHotel()
        {
            // The same twelve default strings appear here, in the null-lingua branch and in each
            // fallback. Changing a default label means editing it in all three places.
            this.Traduzione1 = "CAMERA";
            this.Traduzione2 = "PAX/GRAT.";
            this.Traduzione3 = "DATA ARRIVO";
            this.Traduzione4 = "DATA PARTENZA";
            this.Traduzione5 = "NATURA QUALITA' E QUANTITA' DEI BENI E DEI SERVIZI";
            this.Traduzione6 = "IMPORTO";
            this.Traduzione7 = "TASSA DI SOGGIORNO";
            this.Traduzione8 = "TOTALE COMPLESSIVO";
            this.Traduzione9 = "SCONTO";
            this.Traduzione10 = "ACCONTO";
            this.Traduzione11 = "CAPARRA/DEPOSITO";
            this.Traduzione12 = "TOTALE DA INCASSARE";
        }
        /// <summary>
        /// Fills the labels from the language when one is given, and otherwise behaves like the
        /// parameterless constructor.
        /// </summary>
        public ContiHotel(Lingue lingua)
        {
            // With a null lingua no lookup is made, so GetTraduzioniPreconto is called only when a
            // language is given.
            if (lingua == null)
            {
                this.Traduzione1 = "CAMERA";
                this.Traduzione2 = "PAX/GRAT.";
                this.Traduzione3 = "DATA ARRIVO";
                this.Traduzione4 = "DATA PARTENZA";
                this.Traduzione5 = "NATURA QUALITA' E QUANTITA' DEI BENI E DEI SERVIZI";
                this.Traduzione6 = "IMPORTO";
                this.Traduzione7 = "TASSA DI SOGGIORNO";
                this.Traduzione8 = "TOTALE COMPLESSIVO";
                this.Traduzione9 = "SCONTO";
                this.Traduzione10 = "ACCONTO";
                this.Traduzione11 = "CAPARRA/DEPOSITO";
                this.Traduzione12 = "TOTALE DA INCASSARE";
            }
            else
            {
                // Positions 0 to 11 of this array map in order to Traduzione1 to Traduzione12. The
                // array must have at least 12 entries, or the indexing below throws
                // IndexOutOfRangeException. A null or empty entry falls back to bridator Italian
                // default, one label at a time. A language with partial translations therefore
                // prints mixed labels rather than blanks.
                string[] traduzioni = GestioneAnagraficaProvider.GetTraduzioniPreconto(lingua.Codice);
                // Each label is chosen on its own. For example, if index 0 holds "X" and index 1
                // holds an empty string, Traduzione1 becomes "X" and Traduzione2 falls back to
                // "PAX/GRAT.".
                this.Traduzione1 = !String.IsNullOrEmpty(traduzioni[0]) ? traduzioni[0] : "CAMERA";
                this.Traduzione2 = !String.IsNullOrEmpty(traduzioni[1]) ? traduzioni[1] : "PAX/GRAT.";
                this.Traduzione3 = !String.IsNullOrEmpty(traduzioni[2]) ? traduzioni[2] : "DATA ARRIVO";
                this.Traduzione4 = !String.IsNullOrEmpty(traduzioni[3]) ? traduzioni[3] : "DATA PARTENZA";
                this.Traduzione5 = !String.IsNullOrEmpty(traduzioni[4]) ? traduzioni[4] : "NATURA QUALITA' E QUANTITA' DEI BENI E DEI SERVIZI";
                this.Traduzione6 = !String.IsNullOrEmpty(traduzioni[5]) ? traduzioni[5] : "IMPORTO";
                this.Traduzione7 = !String.IsNullOrEmpty(traduzioni[6]) ? traduzioni[6] : "TASSA DI SOGGIORNO";
                this.Traduzione8 = !String.IsNullOrEmpty(traduzioni[7]) ? traduzioni[7] : "TOTALE COMPLESSIVO";
                this.Traduzione9 = !String.IsNullOrEmpty(traduzioni[8]) ? traduzioni[8] : "SCONTO";
                this.Traduzione10 = !String.IsNullOrEmpty(traduzioni[9]) ? traduzioni[9] : "ACCONTO";
                this.Traduzione11 = !String.IsNullOrEmpty(traduzioni[10]) ? traduzioni[10] : "CAPARRA/DEPOSITO";
                // Index 11 is the highest read. Entries past it are ignored.
                this.Traduzione12 = !String.IsNullOrEmpty(traduzioni[11]) ? traduzioni[11] : "TOTALE DA INCASSARE";
            }
        }
        #endregion

    }
}
