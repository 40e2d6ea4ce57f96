/*
 * Holds one employment contract's data as a bindable object whose public properties read and write
 * private backing fields. Each setter stores the incoming value with no equality test and then
 * raises a change notification, so the notification fires even when the new value equals the old
 * one. Validation runs through the IDataErrorInfo members. A read of the string indexer for any
 * column name recomputes IsValid, which this class does not declare, over all four required-field
 * checks, and returns a message only for the requested column. The object enforces no other
 * cross-field rules, such as date order or matching year and month pairs, beyond the two pairs of
 * exclusive bonus flags.
 */
using Libreria;
using System;
using System.Collections.Generic;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Contract record for one employee. Every property setter stores the value and then raises a
    /// change notification through ZENRELORModel. Notification names are passed as string literals, so
    /// renaming a property means updating bridator literal too, or bound views stop refreshing. Two
    /// pairs of bonus flags keep each other exclusive in their setters.
    /// </summary>
    public class Rapportilavoro : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        /// <summary>
        /// Backs Id. The validation indexer does not test this field, so a record whose Id is zero
        /// or negative still passes, and no uniqueness is checked here.
        /// </summary>
        private Int32 id;
        /// <summary>
        /// Int16 limits this company key to the range -32768 to 32767. A value of zero is the one
        /// the validation indexer treats as missing. Negative values pass that check.
        /// </summary>
        private Int16 idazienda;
        /// <summary>
        /// Unlike the other dates, this field is a non-nullable DateTime. Until a value is assigned
        /// it holds DateTime.MinValue rather than an empty value, and any code that reads it sees
        /// that default as a real date.
        /// </summary>
        private DateTime dataassunzione;
        /// <summary>
        /// A nullable date, where null means no date has been stored. The setter does not compare
        /// it with the hiring date, so a termination date earlier than DataAssunzione is accepted
        /// as given.
        /// </summary>
        private DateTime? datalicenziamento;
        private DateTime? dataanzianita;
        private DateTime? datatermineprevista;
        private DateTime? dataproroga;
        /// <summary>
        /// A reference type with no initializer, so it starts as null. This matters for the
        /// indexer's Stato check, which compares against string.Empty and not against null.
        /// </summary>
        private String stato;
        /// <summary>
        /// Like the other sw-prefixed fields, this is a nullable Boolean with three states: true,
        /// false and null. Setters elsewhere in the class read such fields with GetValueOrDefault,
        /// which treats null as false.
        /// </summary>
        private Boolean? swattesadocumentazioneanf;
        /// <summary>
        /// A plain Int32 that starts at zero. The indexer flags zero as a missing required value,
        /// so a freshly built object fails validation until a nonzero number is set.
        /// </summary>
        private Int32 progressivoassunzione;
        private Int32? identificativopresenze;
        private Int32? idprofilosindacato;
        private string tipomaturazioneferie;
        private string tipomaturazionepermessi;
        private Int32? feriepersonali;
        private Int32? permessipersonali;
        private string tipoassunzioneuniemens;
        private string tipolicenziamentouniemens;
        private string tipolavoratoreuniemens;
        private string tipolavoratorestatisticouniemens;
        private DateTime? datasceltatfr;
        private string tiposceltatfr;
        private DateTime? dataiscrizioneprevidenzaobbligatoria;
        private Int32? idprofilofondo;
        private DateTime? dataiscrizionefondo;
        private string numeroiscrizionefondo;
        private string tipoiscrizionefondo;
        private Int32? meseinizioversamentotesoreria;
        private Boolean? swesenzionetesoreria;
        private Decimal? arretratitesoreria;
        private Decimal? interessiarretratitesoreria;
        private Decimal? riduzionectrarretratitesoreria;
        private Int32? idattivitatesoreria;
        private string matricolaprovenienza;
        private Boolean? swsociolavoratore;
        private Decimal? accantonamentoazienda2000;
        private Decimal? accantonamentofondi2000;
        private Decimal? accantonamentofondi2006;
        private Int32? mesianzianita2000tempopieno;
        private Decimal? mesianzianita2000tempoparziale;
        private Decimal? mesianzianita2000tempoparzialeutili;
        private Boolean? swdid;
        /// <summary>
        /// This attribute and its neighbours in the incentive group are attached to the private
        /// field, not to the public property. Code that looks for them through reflection has to
        /// inspect FieldInfo, because PropertyInfo for IncentivoTipo carries none.
        /// </summary>
        [LunghezzaMax(4)]
        private string incentivotipo;
        [LunghezzaMax(3)]
        private string incentivocodiceente;
        [CifreIntere(5), CifreDecimali(2)]
        private decimal? incentivoimporto;
        [CifreIntere(5), CifreDecimali(2)]
        private decimal? incentivoarretrati;
        /// <summary>
        /// Nullable Int32, as is incentivoscadenza below it. The class keeps the two values
        /// independent and does not check that the start comes before the end.
        /// </summary>
        private Int32? incentivodecorrenza;
        private Int32? incentivoscadenza;
        /// <summary>
        /// The second incentive slot repeats the first one field for field, with the same
        /// attributes on the same kinds of fields. Changing the first slot's constraints without
        /// changing this one leaves the two slots out of step.
        /// </summary>
        [LunghezzaMax(4)]
        private string incentivotipo2;
        [LunghezzaMax(3)]
        private string incentivocodiceente2;
        [CifreIntere(5), CifreDecimali(2)]
        private decimal? incentivoimporto2;
        [CifreIntere(5), CifreDecimali(2)]
        private decimal? incentivoarretrati2;
        private Int32? incentivodecorrenza2;
        private Int32? incentivoscadenza2;
        /// <summary>
        /// A nullable byte, so the setter accepts only 0 to 255 or null. Any wider code has to be
        /// narrowed before assignment, or the conversion fails at compile time or is truncated by
        /// an explicit cast.
        /// </summary>
        private byte? inpdapcodiceregime;
        private byte? inpdaptipoimpiego;
        private string inpdapcomparto;
        private string inpdapsottocomparto;
        private string inpdapqualifica;
        private byte? inpdaptiposervizio;
        private byte? inpdapmotivocessazione;
        private DateTime? inpdapdataopzionetfr;
        private Boolean? swalloggioec;
        private Boolean? swesclusionedetrazione;
        private Boolean? swreimpatrioec;
        private byte? tipopresenze;
        private Boolean? swctrivsaggiuntivomese;
        private Boolean? swstagionale;
        private Boolean? swmobilita;
        private string cfpromotoretirocinio;
        private Boolean? swesclusionedetrazionetfr;
        /// <summary>
        /// The attribute sits on this field, while the TipoStagionali property that exposes it has
        /// none. This matches the incentive fields and differs from, for example,
        /// TipoMaturazioneFerie.
        /// </summary>
        [LunghezzaMax(1)]
        private string tipostagionali;
        private Decimal? importoextra;
        private Int32? identificativoaziendale;
        /// <summary>
        /// The four tirocinio string fields carry their attribute on the field. The public
        /// properties that wrap them pass any string, including null, straight through.
        /// </summary>
        [LunghezzaMax(2)]
        private string tipologiatirocinio;
        [LunghezzaMax(2)]
        private string tipologiapromotoretirocinio;
        [LunghezzaMax(2)]
        private string denominazionepromotoretirocinio;
        [LunghezzaMax(2)]
        private string categoriatirocinante;
        private Decimal? compensotirocinio;
        private string fagricoligruppo;
        private Decimal? fagricoliimporto;
        private Boolean? fagricoliswmensile;
        private Decimal? fagricoliimportostr;
        /// <summary>
        /// This flag and swbonusaconguaglio form an exclusive pair. Setting either one to true
        /// through its property forces the other to false, while a direct write to either field
        /// bypasses that rule.
        /// </summary>
        private Boolean? swesclusionebonusdl662014;
        private Boolean? swesclusioneconguaglioacredito;
        /// <summary>
        /// The four extra extension dates are independent fields with no ordering between them or
        /// relative to dataproroga. The count in numeroproroghe is stored separately and is not
        /// derived from which dates are set.
        /// </summary>
        private DateTime? dataproroga2;
        private DateTime? dataproroga3;
        private DateTime? dataproroga4;
        private DateTime? dataproroga5;
        private DateTime? datatrasformazioneti;
        private Boolean? swrsa;
        private DateTime? dataultimamodifica;
        private string dmagunilavcodice;
        private Boolean? swbonusaconguaglio;
        private Boolean? swdeduzioneirapstagionali;
        private Decimal? percentualetfr;
        private Boolean? swesclusioneforzadisabili;
        private Byte? numerorinnovo;
        private Int32? idcontocorrenteazienda;
        private Int32? tiporedditiesenti;
        private Int32? percentualeredditiesenti;
        private Int32? mesefineredditiesenti;
        private Int32? annofineredditiesenti;
        private Boolean? swbonuscovid19;
        private Boolean? swesclusionedecontribuzionesud;
        private Decimal? restituzionedecontribuzionesud;
        private Boolean? swesclusioneesonerol2342021;
        private DateTime? datarientromaternita;
        private Decimal? inpdapaspettativasindacalel30070;
        private String codicefiscaledecuius;
        private Boolean? swesclusioneesonerol2132023;
        private Boolean? swbonusnatale;
        /// <summary>
        /// This flag and swbonusfiscaleaconguaglio form the second exclusive pair. Unlike the
        /// DL662014 pair, the partner is cleared only when both values are true at once.
        /// </summary>
        private Boolean? swesclusionebonusfiscale;
        private Boolean? swbonusfiscaleaconguaglio;
        private Boolean? swsvantaggiatodlgs21623;
        private String incentivoprotocollo;
        private String incentivoprotocollo2;
        private Int32? idsindacato;
        private Int32? idfondo;

        /// <summary>
        /// The attribute applies to the month field only. annoiniziotesoreria, on the next line,
        /// has no attribute at all, so the two halves of this start period are constrained
        /// differently.
        /// </summary>
        [CifreIntere(2)]
        private Int32? meseiniziotesoreria;
        private Int32? annoiniziotesoreria;

        /// <summary>
        /// Reference to the employee's personal record. Bridator setter only stores it and notifies,
        /// with no check that it belongs to the same company.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica anagrafica;

        /// <summary>
        /// Nullable flag backing swTuteleCrescenti. It is stored and announced like the other flags
        /// and has no link to any other field.
        /// </summary>
        private Boolean? swtutelecrescenti;
        private Int32? quirdecorrenza;
        private Int32? quirfinoal;

        private string autorizzazioneanf43;
        private DateTime? datascadenzaanf43;

        /// <summary>
        /// This field and residuogiornitempodeterminato are non-nullable ints that default to 0.
        /// The class only stores the values it is given: no total-minus-used calculation happens
        /// here, so the two can disagree.
        /// </summary>
        private int totalegiornitempodeterminato;
        private int residuogiornitempodeterminato;

        /// <summary>
        /// A non-nullable count that defaults to 0. It is kept apart from the five extension date
        /// fields and is not recomputed when they change.
        /// </summary>
        private int numeroproroghe;

        /// <summary>
        /// Holds free text for the TestoTooltip property. Like the other strings it starts as null
        /// and is not checked.
        /// </summary>
        private string testotooltip;

        /// <summary>
        /// Any int is accepted. The setter never rejects a value, and a change raises "Id" for
        /// bound views.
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
                // The notification is raised even when the new value equals the old one, because
                // no comparison comes first. Views bound to Id therefore refresh on every
                // assignment.
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// A zero assigned here makes the next indexer read report IdAzienda as missing, but the
        /// setter itself does not validate anything.
        /// </summary>
        public Int16 IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Because the type is a non-nullable DateTime, a binding cannot clear this property to
        /// empty. Only a concrete date, including DateTime.MinValue, can be stored.
        /// </summary>
        public DateTime DataAssunzione
        {
            get
            {
                return dataassunzione;
            }

            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        /// <summary>
        /// Stores the date or null as given. Setting null announces the change in the same way as
        /// setting a date does.
        /// </summary>
        public DateTime? DataLicenziamento
        {
            get
            {
                return datalicenziamento;
            }

            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }

        public DateTime? DataAnzianita
        {
            get
            {
                return dataanzianita;
            }

            set
            {
                dataanzianita = value;
                OnPropertyChanged("DataAnzianita");
            }
        }

        public DateTime? DataTerminePrevista
        {
            get
            {
                return datatermineprevista;
            }

            set
            {
                datatermineprevista = value;
                OnPropertyChanged("DataTerminePrevista");
            }
        }

        /// <summary>
        /// The first of five extension dates. DataProroga2 to DataProroga5 follow the same pattern
        /// with separate fields and separate notifications.
        /// </summary>
        public DateTime? DataProroga
        {
            get
            {
                return dataproroga;
            }

            set
            {
                dataproroga = value;
                OnPropertyChanged("DataProroga");
            }
        }

        /// <summary>
        /// Accepts null, empty or any other string. Only the empty string makes the indexer's Stato
        /// check fail, because null is not equal to string.Empty.
        /// </summary>
        public String Stato
        {
            get
            {
                return stato;
            }

            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }

        /// <summary>
        /// The notification literal keeps the lowercase sw prefix exactly as the property name
        /// spells it. A listener that matches names with ordinal comparison needs that exact
        /// casing.
        /// </summary>
        public Boolean? swAttesaDocumentazioneAnf
        {
            get
            {
                return swattesadocumentazioneanf;
            }

            set
            {
                swattesadocumentazioneanf = value;
                OnPropertyChanged("swAttesaDocumentazioneAnf");
            }
        }

        /// <summary>
        /// Zero is what the indexer reports as missing. For example, assigning 0 and then reading
        /// this["ProgressivoAssunzione"] returns the shared required-field message.
        /// </summary>
        public Int32 ProgressivoAssunzione
        {
            get
            {
                return progressivoassunzione;
            }

            set
            {
                progressivoassunzione = value;
                OnPropertyChanged("ProgressivoAssunzione");
            }
        }

        /// <summary>
        /// Nullable Int32 stored as given, with no range or existence check against any other
        /// record.
        /// </summary>
        public Int32? IdentificativoPresenze
        {
            get
            {
                return identificativopresenze;
            }

            set
            {
                identificativopresenze = value;
                OnPropertyChanged("IdentificativoPresenze");
            }
        }

        public Int32? IdProfiloSindacato
        {
            get
            {
                return idprofilosindacato;
            }

            set
            {
                idprofilosindacato = value;
                OnPropertyChanged("IdProfiloSindacato");
            }
        }
        /// <summary>
        /// Here the attribute decorates the public property, not the backing field. It is the
        /// reverse of the placement used for the incentive and tirocinio fields.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoMaturazioneFerie
        {
            get
            {
                return tipomaturazioneferie;
            }

            set
            {
                tipomaturazioneferie = value;
                OnPropertyChanged("TipoMaturazioneFerie");
            }
        }
        [LunghezzaMax(1)]
        public string TipoMaturazionePermessi
        {
            get
            {
                return tipomaturazionepermessi;
            }

            set
            {
                tipomaturazionepermessi = value;
                OnPropertyChanged("TipoMaturazionePermessi");
            }
        }

        /// <summary>
        /// Nullable count stored as given. Negative numbers are not rejected by the setter.
        /// </summary>
        public Int32? FeriePersonali
        {
            get
            {
                return feriepersonali;
            }

            set
            {
                feriepersonali = value;
                OnPropertyChanged("FeriePersonali");
            }
        }

        public Int32? PermessiPersonali
        {
            get
            {
                return permessipersonali;
            }

            set
            {
                permessipersonali = value;
                OnPropertyChanged("PermessiPersonali");
            }
        }
        /// <summary>
        /// The attribute is on the property. The setter still stores any string length it receives,
        /// because no check runs inside it.
        /// </summary>
        [LunghezzaMax(2)]
        public string TipoAssunzioneUniemens
        {
            get
            {
                return tipoassunzioneuniemens;
            }

            set
            {
                tipoassunzioneuniemens = value;
                OnPropertyChanged("TipoAssunzioneUniemens");
            }
        }
        [LunghezzaMax(2)]
        public string TipoLicenziamentoUniemens
        {
            get
            {
                return tipolicenziamentouniemens;
            }

            set
            {
                tipolicenziamentouniemens = value;
                OnPropertyChanged("TipoLicenziamentoUniemens");
            }
        }
        [LunghezzaMax(2)]
        public string TipoLavoratoreUniemens
        {
            get
            {
                return tipolavoratoreuniemens;
            }

            set
            {
                tipolavoratoreuniemens = value;
                OnPropertyChanged("TipoLavoratoreUniemens");
            }
        }
        [LunghezzaMax(4)]
        public string TipoLavoratoreStatisticoUniemens
        {
            get
            {
                return tipolavoratorestatisticouniemens;
            }

            set
            {
                tipolavoratorestatisticouniemens = value;
                OnPropertyChanged("TipoLavoratoreStatisticoUniemens");
            }
        }

        /// <summary>
        /// DataSceltaTfr and TipoSceltaTfr are kept as two independent properties. Setting one does
        /// not clear or require the other.
        /// </summary>
        public DateTime? DataSceltaTfr
        {
            get
            {
                return datasceltatfr;
            }

            set
            {
                datasceltatfr = value;
                OnPropertyChanged("DataSceltaTfr");
            }
        }
        [LunghezzaMax(2)]
        public string TipoSceltaTfr
        {
            get
            {
                return tiposceltatfr;
            }

            set
            {
                tiposceltatfr = value;
                OnPropertyChanged("TipoSceltaTfr");
            }
        }

        public DateTime? DataIscrizionePrevidenzaObbligatoria
        {
            get
            {
                return dataiscrizioneprevidenzaobbligatoria;
            }

            set
            {
                dataiscrizioneprevidenzaobbligatoria = value;
                OnPropertyChanged("DataIscrizionePrevidenzaObbligatoria");
            }
        }

        /// <summary>
        /// A separate value from IdFondo, which is declared further down. The two have different
        /// backing fields and notification names, and neither setter updates the other.
        /// </summary>
        public Int32? IdProfiloFondo
        {
            get
            {
                return idprofilofondo;
            }

            set
            {
                idprofilofondo = value;
                OnPropertyChanged("IdProfiloFondo");
            }
        }

        public DateTime? DataIscrizioneFondo
        {
            get
            {
                return dataiscrizionefondo;
            }

            set
            {
                dataiscrizionefondo = value;
                OnPropertyChanged("DataIscrizioneFondo");
            }
        }
        [LunghezzaMax(10)]
        public string NumeroIscrizioneFondo
        {
            get
            {
                return numeroiscrizionefondo;
            }

            set
            {
                numeroiscrizionefondo = value;
                OnPropertyChanged("NumeroIscrizioneFondo");
            }
        }
        [LunghezzaMax(2)]
        public string TipoIscrizioneFondo
        {
            get
            {
                return tipoiscrizionefondo;
            }

            set
            {
                tipoiscrizionefondo = value;
                OnPropertyChanged("TipoIscrizioneFondo");
            }
        }

        /// <summary>
        /// Kept apart from MeseInizioTesoreria and AnnoInizioTesoreria. All three have their own
        /// fields, and changing one does not affect the others.
        /// </summary>
        public Int32? MeseInizioVersamentoTesoreria
        {
            get
            {
                return meseinizioversamentotesoreria;
            }

            set
            {
                meseinizioversamentotesoreria = value;
                OnPropertyChanged("MeseInizioVersamentoTesoreria");
            }
        }

        public Boolean? swEsenzioneTesoreria
        {
            get
            {
                return swesenzionetesoreria;
            }

            set
            {
                swesenzionetesoreria = value;
                OnPropertyChanged("swEsenzioneTesoreria");
            }
        }
        /// <summary>
        /// The attribute pair on this decimal is attached to the property. The setter stores the
        /// full decimal value without rounding.
        /// </summary>
        [CifreIntere(5), CifreDecimali(2)]
        public Decimal? ArretratiTesoreria
        {
            get
            {
                return arretratitesoreria;
            }

            set
            {
                arretratitesoreria = value;
                OnPropertyChanged("ArretratiTesoreria");
            }
        }
        /// <summary>
        /// Carries a different attribute argument from ArretratiTesoreria above it. The setter
        /// itself treats both the same, storing and notifying.
        /// </summary>
        [CifreIntere(3), CifreDecimali(2)]
        public Decimal? InteressiArretratiTesoreria
        {
            get
            {
                return interessiarretratitesoreria;
            }

            set
            {
                interessiarretratitesoreria = value;
                OnPropertyChanged("InteressiArretratiTesoreria");
            }
        }
        [CifreIntere(3), CifreDecimali(2)]
        public Decimal? RiduzioneCtrArretratiTesoreria
        {
            get
            {
                return riduzionectrarretratitesoreria;
            }

            set
            {
                riduzionectrarretratitesoreria = value;
                OnPropertyChanged("RiduzioneCtrArretratiTesoreria");
            }
        }

        public Int32? IdAttivitaTesoreria
        {
            get
            {
                return idattivitatesoreria;
            }

            set
            {
                idattivitatesoreria = value;
                OnPropertyChanged("IdAttivitaTesoreria");
            }
        }
        [LunghezzaMax(10)]
        public string MatricolaProvenienza
        {
            get
            {
                return matricolaprovenienza;
            }

            set
            {
                matricolaprovenienza = value;
                OnPropertyChanged("MatricolaProvenienza");
            }
        }

        /// <summary>
        /// Three-state flag. Null is stored as null and not converted to false by this setter.
        /// </summary>
        public Boolean? swSocioLavoratore
        {
            get
            {
                return swsociolavoratore;
            }

            set
            {
                swsociolavoratore = value;
                OnPropertyChanged("swSocioLavoratore");
            }
        }
        /// <summary>
        /// This and the two Accantonamento properties after it share the same attribute arguments
        /// on the property. Each is stored independently and none is summed here.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? AccantonamentoAzienda2000
        {
            get
            {
                return accantonamentoazienda2000;
            }

            set
            {
                accantonamentoazienda2000 = value;
                OnPropertyChanged("AccantonamentoAzienda2000");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? AccantonamentoFondi2000
        {
            get
            {
                return accantonamentofondi2000;
            }

            set
            {
                accantonamentofondi2000 = value;
                OnPropertyChanged("AccantonamentoFondi2000");
            }
        }
        [CifreIntere(6), CifreDecimali(2)]
        public Decimal? AccantonamentoFondi2006
        {
            get
            {
                return accantonamentofondi2006;
            }

            set
            {
                accantonamentofondi2006 = value;
                OnPropertyChanged("AccantonamentoFondi2006");
            }
        }
        /// <summary>
        /// An integer property with only a CifreIntere attribute. The setter accepts any Int32 or
        /// null.
        /// </summary>
        [CifreIntere(3)]
        public Int32? MesiAnzianita2000TempoPieno
        {
            get
            {
                return mesianzianita2000tempopieno;
            }

            set
            {
                mesianzianita2000tempopieno = value;
                OnPropertyChanged("MesiAnzianita2000TempoPieno");
            }
        }
        [CifreIntere(3), CifreDecimali(3)]
        public Decimal? MesiAnzianita2000TempoParziale
        {
            get
            {
                return mesianzianita2000tempoparziale;
            }

            set
            {
                mesianzianita2000tempoparziale = value;
                OnPropertyChanged("MesiAnzianita2000TempoParziale");
            }
        }
        /// <summary>
        /// The blank line that follows does not detach the attribute. In C# it still applies to the
        /// MesiAnzianita2000TempoParzialeUtili property declared below.
        /// </summary>
        [CifreIntere(3), CifreDecimali(3)]

        public Decimal? MesiAnzianita2000TempoParzialeUtili
        {
            get
            {
                return mesianzianita2000tempoparzialeutili;
            }

            set
            {
                mesianzianita2000tempoparzialeutili = value;
                OnPropertyChanged("MesiAnzianita2000TempoParzialeUtili");
            }
        }

        /// <summary>
        /// The notification name "swDID" is in upper case after the prefix, matching the property
        /// name exactly.
        /// </summary>
        public Boolean? swDID
        {
            get
            {
                return swdid;
            }

            set
            {
                swdid = value;
                OnPropertyChanged("swDID");
            }
        }

        /// <summary>
        /// No attribute appears on this property. The constraints for this value are declared on
        /// the incentivotipo field instead.
        /// </summary>
        public string IncentivoTipo
        {
            get { return incentivotipo; }
            set
            {
                incentivotipo = value;
                OnPropertyChanged("IncentivoTipo");
            }
        }

        public string IncentivoCodiceEnte
        {
            get { return incentivocodiceente; }
            set
            {
                incentivocodiceente = value;
                OnPropertyChanged("IncentivoCodiceEnte");
            }
        }

        /// <summary>
        /// Any decimal or null is stored. The attribute on incentivoimporto is not applied by this
        /// setter.
        /// </summary>
        public decimal? IncentivoImporto
        {
            get { return incentivoimporto; }
            set
            {
                incentivoimporto = value;
                OnPropertyChanged("IncentivoImporto");
            }
        }

        public decimal? IncentivoArretrati
        {
            get { return incentivoarretrati; }
            set
            {
                incentivoarretrati = value;
                OnPropertyChanged("IncentivoArretrati");
            }
        }

        public Int32? IncentivoDecorrenza
        {
            get { return incentivodecorrenza; }
            set
            {
                incentivodecorrenza = value;
                OnPropertyChanged("IncentivoDecorrenza");
            }
        }

        public Int32? IncentivoScadenza
        {
            get { return incentivoscadenza; }
            set
            {
                incentivoscadenza = value;
                OnPropertyChanged("IncentivoScadenza");
            }
        }

        /// <summary>
        /// The second-slot properties mirror the first slot one for one. Each sends its own
        /// notification name, which ends in 2.
        /// </summary>
        public string IncentivoTipo2
        {
            get { return incentivotipo2; }
            set
            {
                incentivotipo2 = value;
                OnPropertyChanged("IncentivoTipo2");
            }
        }

        public string IncentivoCodiceEnte2
        {
            get { return incentivocodiceente2; }
            set
            {
                incentivocodiceente2 = value;
                OnPropertyChanged("IncentivoCodiceEnte2");
            }
        }

        public decimal? IncentivoImporto2
        {
            get { return incentivoimporto2; }
            set
            {
                incentivoimporto2 = value;
                OnPropertyChanged("IncentivoImporto2");
            }
        }

        public decimal? IncentivoArretrati2
        {
            get { return incentivoarretrati2; }
            set
            {
                incentivoarretrati2 = value;
                OnPropertyChanged("IncentivoArretrati2");
            }
        }

        public Int32? IncentivoDecorrenza2
        {
            get { return incentivodecorrenza2; }
            set
            {
                incentivodecorrenza2 = value;
                OnPropertyChanged("IncentivoDecorrenza2");
            }
        }

        public Int32? IncentivoScadenza2
        {
            get { return incentivoscadenza2; }
            set
            {
                incentivoscadenza2 = value;
                OnPropertyChanged("IncentivoScadenza2");
            }
        }
        /// <summary>
        /// A byte? property, so callers pass a value from 0 to 255 or null. The attribute sits on
        /// the property in the Inpdap group.
        /// </summary>
        [CifreIntere(1)]
        public byte? InpdapCodiceRegime
        {
            get { return inpdapcodiceregime; }
            set
            {
                inpdapcodiceregime = value;
                OnPropertyChanged("InpdapCodiceRegime");
            }
        }
        [CifreIntere(2)]
        public byte? InpdapTipoImpiego
        {
            get { return inpdaptipoimpiego; }
            set
            {
                inpdaptipoimpiego = value;
                OnPropertyChanged("InpdapTipoImpiego");
            }
        }
        [LunghezzaMax(2)]
        public string InpdapComparto
        {
            get { return inpdapcomparto; }
            set
            {
                inpdapcomparto = value;
                OnPropertyChanged("InpdapComparto");
            }
        }
        [LunghezzaMax(2)]
        public string InpdapSottoComparto
        {
            get { return inpdapsottocomparto; }
            set
            {
                inpdapsottocomparto = value;
                OnPropertyChanged("InpdapSottoComparto");
            }
        }
        [LunghezzaMax(6)]
        public string InpdapQualifica
        {
            get { return inpdapqualifica; }
            set
            {
                inpdapqualifica = value;
                OnPropertyChanged("InpdapQualifica");
            }
        }
        [CifreIntere(2)]
        public byte? InpdapTipoServizio
        {
            get { return inpdaptiposervizio; }
            set
            {
                inpdaptiposervizio = value;
                OnPropertyChanged("InpdapTipoServizio");
            }
        }
        [CifreIntere(2)]
        public byte? InpdapMotivoCessazione
        {
            get { return inpdapmotivocessazione; }
            set
            {
                inpdapmotivocessazione = value;
                OnPropertyChanged("InpdapMotivoCessazione");
            }
        }

        /// <summary>
        /// A nullable date stored without comparison to DataSceltaTfr or any other date.
        /// </summary>
        public DateTime? InpdapDataOpzioneTFR
        {
            get { return inpdapdataopzionetfr; }
            set
            {
                inpdapdataopzionetfr = value;
                OnPropertyChanged("InpdapDataOpzioneTFR");
            }
        }

        public Boolean? swAlloggioEC
        {
            get { return swalloggioec; }
            set
            {
                swalloggioec = value;
                OnPropertyChanged("swAlloggioEC");
            }
        }

        public Boolean? swEsclusioneDetrazione
        {
            get { return swesclusionedetrazione; }
            set
            {
                swesclusionedetrazione = value;
                OnPropertyChanged("swEsclusioneDetrazione");
            }
        }

        public Boolean? swReimpatrioEC
        {
            get { return swreimpatrioec; }
            set
            {
                swreimpatrioec = value;
                OnPropertyChanged("swReimpatrioEC");
            }
        }
        /// <summary>
        /// A nullable byte with a CifreIntere attribute on the property. The setter itself accepts
        /// the whole byte range.
        /// </summary>
        [CifreIntere(1)]
        public byte? TipoPresenze
        {
            get { return tipopresenze; }
            set
            {
                tipopresenze = value;
                OnPropertyChanged("TipoPresenze");
            }
        }

        public Boolean? swCtrIvsAggiuntivoMese
        {
            get { return swctrivsaggiuntivomese; }
            set
            {
                swctrivsaggiuntivomese = value;
                OnPropertyChanged("swCtrIvsAggiuntivoMese");
            }
        }

        public Boolean? swStagionale
        {
            get { return swstagionale; }
            set
            {
                swstagionale = value;
                OnPropertyChanged("swStagionale");
            }
        }

        public Boolean? swMobilita
        {
            get { return swmobilita; }
            set
            {
                swmobilita = value;
                OnPropertyChanged("swMobilita");
            }
        }
        /// <summary>
        /// The attribute is on the property, while the neighbouring tirocinio values carry theirs
        /// on their fields.
        /// </summary>
        [LunghezzaMax(16)]
        public string CFPromotoreTirocinio
        {
            get { return cfpromotoretirocinio; }
            set
            {
                cfpromotoretirocinio = value;
                OnPropertyChanged("CFPromotoreTirocinio");
            }
        }

        public Boolean? swEsclusioneDetrazioneTfr
        {
            get { return swesclusionedetrazionetfr; }
            set
            {
                swesclusionedetrazionetfr = value;
                OnPropertyChanged("swEsclusioneDetrazioneTfr");
            }
        }

        /// <summary>
        /// Stores any string. The attribute for this value is declared on the tipostagionali field,
        /// not on this property.
        /// </summary>
        public string TipoStagionali
        {
            get { return tipostagionali; }
            set
            {
                tipostagionali = value;
                OnPropertyChanged("TipoStagionali");
            }
        }

        /// <summary>
        /// The public type is spelled decimal? while the field is declared Decimal?. The two are
        /// the same type, so no conversion happens.
        /// </summary>
        public decimal? ImportoExtra
        {
            get { return importoextra; }
            set
            {
                importoextra = value;
                OnPropertyChanged("ImportoExtra");
            }
        }

        public Int32? IdentificativoAziendale
        {
            get { return identificativoaziendale; }
            set
            {
                identificativoaziendale = value;
                OnPropertyChanged("IdentificativoAziendale");
            }
        }

        /// <summary>
        /// Stores any string, including null. As with the other tirocinio properties, the attribute
        /// is on the field.
        /// </summary>
        public string TipologiaTirocinio
        {
            get { return tipologiatirocinio; }
            set
            {
                tipologiatirocinio = value;
                OnPropertyChanged("TipologiaTirocinio");
            }
        }

        public string TipologiaPromotoreTirocinio
        {
            get { return tipologiapromotoretirocinio; }
            set
            {
                tipologiapromotoretirocinio = value;
                OnPropertyChanged("TipologiaPromotoreTirocinio");
            }
        }

        public string DenominazionePromotoreTirocinio
        {
            get { return denominazionepromotoretirocinio; }
            set
            {
                denominazionepromotoretirocinio = value;
                OnPropertyChanged("DenominazionePromotoreTirocinio");
            }
        }

        public string CategoriaTirocinante
        {
            get { return categoriatirocinante; }
            set
            {
                categoriatirocinante = value;
                OnPropertyChanged("CategoriaTirocinante");
            }
        }

        public decimal? CompensoTirocinio
        {
            get { return compensotirocinio; }
            set
            {
                compensotirocinio = value;
                OnPropertyChanged("CompensoTirocinio");
            }
        }

        public string FAgricoliGruppo
        {
            get { return fagricoligruppo; }
            set
            {
                fagricoligruppo = value;
                OnPropertyChanged("FAgricoliGruppo");
            }
        }

        public decimal? FAgricoliImporto
        {
            get { return fagricoliimporto; }
            set
            {
                fagricoliimporto = value;
                OnPropertyChanged("FAgricoliImporto");
            }
        }

        /// <summary>
        /// The notification literal mixes case exactly as the property name does, so it must change
        /// whenever the name changes.
        /// </summary>
        public Boolean? FAgricoliswMensile
        {
            get { return fagricoliswmensile; }
            set
            {
                fagricoliswmensile = value;
                OnPropertyChanged("FAgricoliswMensile");
            }
        }

        /// <summary>
        /// Declared as a nullable decimal and stored like FAgricoliImporto. The two values are not
        /// linked.
        /// </summary>
        public decimal? FAgricoliImportoStr
        {
            get { return fagricoliimportostr; }
            set
            {
                fagricoliimportostr = value;
                OnPropertyChanged("FAgricoliImportoStr");
            }
        }

        /// <summary>
        /// Example: with swBonusAConguaglio currently true, assigning true here stores true and
        /// then drives the partner to false. Listeners see swBonusAConguaglio change twice, then
        /// swEsclusioneBonusDL662014 once.
        /// </summary>
        public Boolean? swEsclusioneBonusDL662014
        {
            get { return swesclusionebonusdl662014; }
            set
            {
                swesclusionebonusdl662014 = value;
                // Assigning false or null skips the block, so clearing this flag leaves
                // swBonusAConguaglio unchanged.
                if (swesclusionebonusdl662014.GetValueOrDefault() == true)
                {
                    // Going through the property, not the field, means the partner's own setter
                    // runs and raises bridator notification. The explicit call on the next line raises
                    // a second notification for the same property.
                    this.swBonusAConguaglio = false;
                    this.OnPropertyChanged("swBonusAConguaglio");
                }
                // This flag's own notification is raised after the partner's notifications, so a
                // handler for it already sees the partner set to false.
                OnPropertyChanged("swEsclusioneBonusDL662014");
            }
        }

        public Boolean? swEsclusioneConguaglioACredito
        {
            get { return swesclusioneconguaglioacredito; }
            set
            {
                swesclusioneconguaglioacredito = value;
                OnPropertyChanged("swEsclusioneConguaglioACredito");
            }
        }

        /// <summary>
        /// An independent extension date. Setting it does not require DataProroga to be set and
        /// does not change NumeroProroghe.
        /// </summary>
        public DateTime? DataProroga2
        {
            get
            {
                return dataproroga2;
            }

            set
            {
                dataproroga2 = value;
                OnPropertyChanged("DataProroga2");
            }
        }

        public DateTime? DataProroga3
        {
            get
            {
                return dataproroga3;
            }

            set
            {
                dataproroga3 = value;
                OnPropertyChanged("DataProroga3");
            }
        }

        public DateTime? DataProroga4
        {
            get
            {
                return dataproroga4;
            }

            set
            {
                dataproroga4 = value;
                OnPropertyChanged("DataProroga4");
            }
        }

        public DateTime? DataProroga5
        {
            get
            {
                return dataproroga5;
            }

            set
            {
                dataproroga5 = value;
                OnPropertyChanged("DataProroga5");
            }
        }

        /// <summary>
        /// Declared with the fully qualified System.DateTime?, which is the same type as DateTime?
        /// elsewhere in the class.
        /// </summary>
        public System.DateTime? DataTrasformazioneTI
        {
            get
            {
                return datatrasformazioneti;
            }

            set
            {
                datatrasformazioneti = value;
                OnPropertyChanged("DataTrasformazioneTI");
            }
        }

        public Boolean? swRSA
        {
            get
            {
                return swrsa;
            }

            set
            {
                swrsa = value;
                OnPropertyChanged("swRSA");
            }
        }

        /// <summary>
        /// Stored only when assigned. Changing other properties does not update this date, because
        /// no setter in the class writes to it.
        /// </summary>
        public System.DateTime? DataUltimaModifica
        {
            get
            {
                return dataultimamodifica;
            }

            set
            {
                dataultimamodifica = value;
                OnPropertyChanged("DataUltimaModifica");
            }
        }
        [LunghezzaMax(16)]
        public string DmagUnilavCodice
        {
            get
            {
                return dmagunilavcodice;
            }

            set
            {
                dmagunilavcodice = value;
                OnPropertyChanged("DmagUnilavCodice");
            }
        }

        /// <summary>
        /// The partner of swEsclusioneBonusDL662014. Unlike the bonus fiscale pair, the check here
        /// does not look at the partner's current value, so it writes false even when the partner
        /// was null.
        /// </summary>
        public Boolean? swBonusAConguaglio
        {
            get { return swbonusaconguaglio; }
            set
            {
                swbonusaconguaglio = value;
                // Example: the partner is null and this flag is set to true. The block runs, and
                // the partner becomes false, no longer null. Setting this flag to false or null
                // leaves the partner untouched.
                if (swbonusaconguaglio.GetValueOrDefault() == true)
                {
                    // The partner's setter stores false, and because false fails its own
                    // GetValueOrDefault test it does not call back into this setter. Without that
                    // test the two setters would call each other endlessly.
                    this.swEsclusioneBonusDL662014 = false;
                    this.OnPropertyChanged("swEsclusioneBonusDL662014");
                }
                // Raised last, after the partner has been cleared and announced.
                OnPropertyChanged("swBonusAConguaglio");
            }
        }

        public Boolean? swDeduzioneIrapStagionali
        {
            get { return swdeduzioneirapstagionali; }
            set
            {
                swdeduzioneirapstagionali = value;
                OnPropertyChanged("swDeduzioneIrapStagionali");
            }
        }

        public Decimal? PercentualeTFR
        {
            get { return percentualetfr; }
            set
            {
                percentualetfr = value;
                OnPropertyChanged("PercentualeTFR");
            }
        }

        /// <summary>
        /// bool? is the same type as Boolean? used by the older properties. The alias choice has no
        /// effect on binding.
        /// </summary>
        public bool? swEsclusioneForzaDisabili
        {
            get { return swesclusioneforzadisabili; }
            set
            {
                swesclusioneforzadisabili = value;
                OnPropertyChanged("swEsclusioneForzaDisabili");
            }
        }

        /// <summary>
        /// A nullable byte, so a renewal number above 255 cannot be stored in this property.
        /// </summary>
        public byte? NumeroRinnovo
        {
            get { return numerorinnovo; }
            set
            {
                numerorinnovo = value;
                OnPropertyChanged("NumeroRinnovo");
            }
        }

        public int? IdContoCorrenteAzienda
        {
            get { return idcontocorrenteazienda; }
            set
            {
                idcontocorrenteazienda = value;
                OnPropertyChanged("IdContoCorrenteAzienda");
            }
        }

        public int? TipoRedditiEsenti
        {
            get { return tiporedditiesenti; }
            set
            {
                tiporedditiesenti = value;
                OnPropertyChanged("TipoRedditiEsenti");
            }
        }

        /// <summary>
        /// Nullable int with no range check. Values outside 0 to 100 are stored as given.
        /// </summary>
        public int? PercentualeRedditiEsenti
        {
            get { return percentualeredditiesenti; }
            set
            {
                percentualeredditiesenti = value;
                OnPropertyChanged("PercentualeRedditiEsenti");
            }
        }

        /// <summary>
        /// Month and year are stored as separate ints with no check that the month lies between 1
        /// and 12.
        /// </summary>
        public int? MeseFineRedditiEsenti
        {
            get { return mesefineredditiesenti; }
            set
            {
                mesefineredditiesenti = value;
                OnPropertyChanged("MeseFineRedditiEsenti");
            }
        }

        public int? AnnoFineRedditiEsenti
        {
            get { return annofineredditiesenti; }
            set
            {
                annofineredditiesenti = value;
                OnPropertyChanged("AnnoFineRedditiEsenti");
            }
        }

        public bool? swBonusCovid19
        {
            get { return swbonuscovid19; }
            set
            {
                swbonuscovid19 = value;
                OnPropertyChanged("swBonusCovid19");
            }
        }

        public bool? swEsclusioneDecontribuzioneSUD
        {
            get { return swesclusionedecontribuzionesud; }
            set
            {
                swesclusionedecontribuzionesud = value;
                OnPropertyChanged("swEsclusioneDecontribuzioneSUD");
            }
        }

        public decimal? RestituzioneDecontribuzioneSUD
        {
            get { return restituzionedecontribuzionesud; }
            set
            {
                restituzionedecontribuzionesud = value;
                OnPropertyChanged("RestituzioneDecontribuzioneSUD");
            }
        }

        public bool? swEsclusioneEsoneroL2342021
        {
            get { return swesclusioneesonerol2342021; }
            set
            {
                swesclusioneesonerol2342021 = value;
                OnPropertyChanged("swEsclusioneEsoneroL2342021");
            }
        }

        public DateTime? DataRientroMaternita
        {
            get { return datarientromaternita; }
            set
            {
                datarientromaternita = value;
                OnPropertyChanged("DataRientroMaternita");
            }
        }

        public decimal? InpdapAspettativaSindacaleL30070
        {
            get { return inpdapaspettativasindacalel30070; }
            set
            {
                inpdapaspettativasindacalel30070 = value;
                OnPropertyChanged("InpdapAspettativaSindacaleL30070");
            }
        }

        public string CodiceFiscaleDecuius
        {
            get { return codicefiscaledecuius; }
            set
            {
                codicefiscaledecuius = value;
                OnPropertyChanged("CodiceFiscaleDecuius");
            }
        }

        public bool? swEsclusioneEsoneroL2132023
        {
            get { return swesclusioneesonerol2132023; }
            set
            {
                swesclusioneesonerol2132023 = value;
                OnPropertyChanged("swEsclusioneEsoneroL2132023");
            }
        }

        public bool? swBonusNatale
        {
            get { return swbonusnatale; }
            set
            {
                swbonusnatale = value;
                OnPropertyChanged("swBonusNatale");
            }
        }

        /// <summary>
        /// The partner of swBonusFiscaleAConguaglio. Both setters clear the other only when the two
        /// flags would otherwise both be true.
        /// </summary>
        public bool? swEsclusioneBonusFiscale
        {
            get { return swesclusionebonusfiscale; }
            set
            {
                swesclusionebonusfiscale = value;
                // Example: the partner is true and this flag is set to true, so both tests pass
                // and the partner is cleared. If the partner is null or false, the block is
                // skipped and the partner keeps its value, null included.
                if (swesclusionebonusfiscale.GetValueOrDefault() == true && swbonusfiscaleaconguaglio.GetValueOrDefault() == true)
                {
                    // Writing false through the partner's property cannot re-enter this setter,
                    // because the partner's condition needs bridator own value to be true.
                    this.swBonusFiscaleAConguaglio = false;
                    this.OnPropertyChanged("swBonusFiscaleAConguaglio");
                    
                }
                // Announced after the partner, so a listener on this name already sees the partner
                // cleared.
                OnPropertyChanged("swEsclusioneBonusFiscale");
            }
        }

        /// <summary>
        /// Uses the same rule as swEsclusioneBonusFiscale from the other side. Setting this flag to
        /// false or null never touches the exclusion flag.
        /// </summary>
        public bool? swBonusFiscaleAConguaglio
        {
            get { return swbonusfiscaleaconguaglio; }
            set
            {
                swbonusfiscaleaconguaglio = value;
                // Both values must be true. Setting this flag to true while the exclusion flag is
                // null leaves the exclusion flag null.
                if (swbonusfiscaleaconguaglio.GetValueOrDefault() == true && swesclusionebonusfiscale.GetValueOrDefault() == true)
                {
                    // The partner's setter stores false, skips its own block, and raises its own
                    // change. The explicit call on the next line then raises the same name a
                    // second time.
                    this.swEsclusioneBonusFiscale = false;
                    this.OnPropertyChanged("swEsclusioneBonusFiscale");
                    
                }
                OnPropertyChanged("swBonusFiscaleAConguaglio");
            }
        }

        public bool? swSvantaggiatoDlgs21623
        {
            get { return swsvantaggiatodlgs21623; }
            set
            {
                swsvantaggiatodlgs21623 = value;
                OnPropertyChanged("swSvantaggiatoDlgs21623");
            }
        }

        public string IncentivoProtocollo
        {
            get { return incentivoprotocollo; }
            set
            {
                incentivoprotocollo = value;
                OnPropertyChanged("IncentivoProtocollo");
            }
        }

        public string IncentivoProtocollo2
        {
            get { return incentivoprotocollo2; }
            set
            {
                incentivoprotocollo2 = value;
                OnPropertyChanged("IncentivoProtocollo2");
            }
        }

        /// <summary>
        /// Returns null on every read, so there is no record-level error text. All messages come
        /// from the string indexer per column.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// A read for any column runs all four checks in order and updates IsValid for the record
        /// as a whole, not just for the requested column. Only the matching column receives the
        /// message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset on each read before any check runs. Without the reset, one earlier failure
                // would leave IsValid false after the data had been corrected.
                IsValid = true;
                // All required fields share one message. A bound control shows it only when bridator
                // own column name matches the failing check.
                string message = "Campo obbligatorio";
                // Remains null when the requested column passes or is not one of the checked
                // names, and a null return tells the binding that the column has no error.
                string value = null;

                {
                    // Example: IdAzienda is 0, Stato is "A", ProgressivoAssunzione is 1, and the
                    // column requested is "Stato". IsValid ends up false, but the return value is
                    // null, because only a request for "IdAzienda" gets the message.
                    if (IdAzienda == 0)
                    {
                        IsValid = false;
                        if (columnName == "IdAzienda")
                            value = message;
                    }
                }

                {
                    if (DataAssunzione == null)
                    {
                        IsValid = false;
                        if (columnName == "DataAssunzione")
                            value = message;
                    }
                }

                {
                    // Compares with string.Empty using string equality. "" fails the check, while
                    // a null Stato compares unequal and leaves IsValid unchanged.
                    if (Stato == string.Empty)
                    {
                        IsValid = false;
                        if (columnName == "Stato")
                            value = message;
                    }
                }

                {
                    // Zero fails the check. Negative numbers are nonzero, so they pass.
                    if (ProgressivoAssunzione == 0)
                    {
                        IsValid = false;
                        if (columnName == "ProgressivoAssunzione")
                            value = message;
                    }
                }
                // Returns the message for the requested column, or null. IsValid has by then been
                // set from every check, whatever the column name.
                return value;
            }
        }

        /// <summary>
        /// Separate from IdProfiloSindacato. The two have different fields and notification names,
        /// and neither setter updates the other.
        /// </summary>
        public int? IdSindacato
        {
            get => idsindacato;
            set
            {
                idsindacato = value;
                OnPropertyChanged("IdSindacato");
            }
        }
        public int? IdFondo
        {
            get => idfondo;
            set
            {
                idfondo = value;
                OnPropertyChanged("IdFondo");
            }
        }

        
        /// <summary>
        /// Pairs with AnnoInizioTesoreria, but each setter works alone, so a month can be stored
        /// without a year or the other way round.
        /// </summary>
        public int? MeseInizioTesoreria
        {
            get { return meseiniziotesoreria; }
            set
            {
                meseiniziotesoreria = value;
                OnPropertyChanged("MeseInizioTesoreria");
            }
        }

        public int? AnnoInizioTesoreria
        {
            get { return annoiniziotesoreria; }
            set
            {
                annoiniziotesoreria = value;
                OnPropertyChanged("AnnoInizioTesoreria");
            }
        }

        /// <summary>
        /// Replacing the reference raises "Anagrafica". Changes made inside the referenced object
        /// are not announced by this class, because it does not subscribe to them.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica Anagrafica
        {
            get => anagrafica;
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

        public bool? swTuteleCrescenti
        {
            get => swtutelecrescenti;
            set
            {
                swtutelecrescenti = value;
                OnPropertyChanged("swTuteleCrescenti");
            }
        }

        /// <summary>
        /// QuirDecorrenza and QuirFinoAl are independent nullable ints. Nothing checks that the
        /// start precedes the end.
        /// </summary>
        public int? QuirDecorrenza
        {
            get => quirdecorrenza;
            set
            {
                quirdecorrenza = value;
                OnPropertyChanged("QuirDecorrenza");
            }
        }

        public int? QuirFinoAl
        {
            get => quirfinoal;
            set
            {
                quirfinoal = value;
                OnPropertyChanged("QuirFinoAl");
            }
        }

        /// <summary>
        /// Stored as given. DataScadenzaANF43 below is set separately and is not cleared when this
        /// value is cleared.
        /// </summary>
        public string AutorizzazioneANF43
        {
            get => autorizzazioneanf43;
            set
            {
                autorizzazioneanf43 = value;
                OnPropertyChanged("AutorizzazioneANF43");
            }
        }

        public DateTime? DataScadenzaANF43
        {
            get => datascadenzaanf43;
            set
            {
                datascadenzaanf43 = value;
                OnPropertyChanged("DataScadenzaANF43");
            }
        }

        /// <summary>
        /// A settable int that defaults to 0. The class does not calculate the total, so whatever
        /// is assigned is exposed and announced.
        /// </summary>
        public int TotaleGiorniTempoDeterminato
        {
            get { return totalegiornitempodeterminato; }
            set
            {
                this.totalegiornitempodeterminato = value;
                this.OnPropertyChanged("TotaleGiorniTempoDeterminato");
            }
        }

        /// <summary>
        /// Not derived from TotaleGiorniTempoDeterminato here. Assigning one does not update the
        /// other, so callers must keep them consistent.
        /// </summary>
        public int ResiduoGiorniTempoDeterminato
        {
            get { return residuogiornitempodeterminato; }
            set
            {
                this.residuogiornitempodeterminato = value;
                this.OnPropertyChanged("ResiduoGiorniTempoDeterminato");
            }
        }

        /// <summary>
        /// A plain count set by callers. Filling DataProroga through DataProroga5 does not change
        /// it.
        /// </summary>
        public int NumeroProroghe
        {
            get { return numeroproroghe; }
            set
            {
                this.numeroproroghe = value;
                this.OnPropertyChanged("NumeroProroghe");
            }
        }

        /// <summary>
        /// Holds display text as given. It takes no part in validation and is announced like any
        /// other property.
        /// </summary>
        public string TestoTooltip
        {
            get { return testotooltip; }
            set
            {
                this.testotooltip = value;
                this.OnPropertyChanged("TestoTooltip");
            }
        }
    }
}
