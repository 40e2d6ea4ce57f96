/*
 * Defines five data classes derived from ZENRELORModel: a company record (Aziende) and four
 * related records. Three of them point back to a company: Aziendecarichprinevani through a short
 * IdAzienda, Aziendedatiannuali through both a short IdAzienda and an Aziende reference, and
 * Aziendeappalto through an Aziende reference only. Conticorrenti hangs off an Anagrafica instead.
 * Every property uses the same pattern: a private backing field, a getter that returns it, and a
 * setter that stores the value and then passes the property's name as a string to the inherited
 * OnPropertyChanged. Setters never validate, trim or round, so limits exist only as declared
 * attributes. The two classes that implement IDataErrorInfo recompute the inherited IsValid flag
 * from two key fields on each indexer lookup.
 */
using System;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;

namespace Aziende.Model
{
    /// <summary>
    /// Company record with only fields and notifying properties. It has no constructor, so each
    /// reference is null, each nullable value is null and each non-nullable number is 0 until a
    /// caller assigns it.
    /// </summary>
    public class Aziende : ZENRELORModel
    {
        /// <summary>
        /// Linked Anagrafica object, held apart from idanagrafica. Assigning one of the two never
        /// changes the other, so a caller that replaces the linked record must also set
        /// IdAnagrafica if both are meant to agree.
        /// </summary>
        private Anagrafica anagrafica;
        private string ragionprinevane;
        /// <summary>
        /// Declared as short to match the short IdAzienda that Aziendecarichprinevani and
        /// Aziendedatiannuali use to refer back to a company by number.
        /// </summary>
        private short id;
        private int idanagrafica;
        private short codice;
        /// <summary>
        /// From here on, most value fields are nullable, so null can mean "not entered" as distinct
        /// from 0 or false. Only id, idanagrafica and codice start at 0.
        /// </summary>
        private int? naturagiuridica;
        private int? statosocieta;
        private int? situazioneimposta;
        private DateTime? datainizioattivita;
        private DateTime? datafineattivita;
        private DateTime? costituzionedata;
        private string costituzionenotaio;
        private string costituzionecomune;
        private string costituzionerepertorio;
        private string siglasocieta;
        private string codicefiscaleaziendafusione;
        private string formagiuridica;
        private int? periodocontabilitainizio;
        private int? periodocontabilitafine;
        private decimal? capitalprinevane;
        private bool? capitalprinevaneversato;
        private string capogrupponome;
        private string capogruppopaese;
        private DateTime? coopdataiscrizione;
        private string coopnumeroiscrizione;
        /// <summary>
        /// Second Anagrafica reference, separate from anagrafica above and from the plain string
        /// ragsocdomiciliazioneatti below. None of the three is derived from another.
        /// </summary>
        private Anagrafica domiciliazioneatti;
        private string ragsocdomiciliazioneatti;
        private int? eserciziocorrente;
        /// <summary>
        /// Holds a PianoDeiConti object reference rather than a key, so the whole object travels
        /// with the company instance.
        /// </summary>
        private PianoDeiConti strutturabilancio;
        private Studio studio;
        private DateTime? studioiniziorapporto;
        private DateTime? studiofinerapporto;
        private string tipoversamentof24;
        private int? inailsede;
        private int? inailnumero;
        private byte? inailcontrocodice;
        private bool? irregolaritacontributiva;
        private bool? swpresenzeonline;
        private string logovendite;
        private string cameracommercio;
        private string numeroiscrizioneregistro;
        private bool? swsociounico;
        private string societaattivitadirezionecoordinamento;
        private string codicebilanciocee;
        private int? forzadisabili;
        private bool? swesclusioneforzadisabili;
        private string tiposervizioonline;
        private string emailfiscalista;
        private string passwordzip;
        private int? feidfe;
        private string feindirizzoemailinvioxml;
        private string fetipoinvioxml;
        private string fecartellaimportfile;
        private bool? feswinviodifferito;
        private bool? feswinviodifferitoemail;
        private bool? swesclusionedecontribuzionesud;
        private bool? swpassaggiocentropaghe;

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            // Notification comes after the assignment, so a listener that reads Anagrafica inside
            // the callback already sees the new value.
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }
        /// <summary>
        /// Compact one-line accessors that behave exactly like the expanded setters used elsewhere
        /// in the class.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        /// <summary>
        /// The setter has no equality check, so assigning the current value again still raises a
        /// notification for "Id". The same holds for every setter in this document.
        /// </summary>
        public short Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Plain number kept beside the Anagrafica reference. Setting it does not look up or
        /// replace that object.
        /// </summary>
        public int IdAnagrafica
        {
            get { return idanagrafica; }
            set
            {
                idanagrafica = value;
                OnPropertyChanged("IdAnagrafica");
            }
        }

        /// <summary>
        /// Stored as a short, so any value outside -32768..32767 has to be rejected or converted
        /// before it reaches this setter.
        /// </summary>
        public short Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public int? NaturaGiuridica
        {
            get { return naturagiuridica; }
            set
            {
                naturagiuridica = value;
                OnPropertyChanged("NaturaGiuridica");
            }
        }

        public int? StatoSocieta
        {
            get { return statosocieta; }
            set
            {
                statosocieta = value;
                OnPropertyChanged("StatoSocieta");
            }
        }

        public int? SituazioneImposta
        {
            get { return situazioneimposta; }
            set
            {
                situazioneimposta = value;
                OnPropertyChanged("SituazioneImposta");
            }
        }

        /// <summary>
        /// DataInizioAttivita and DataFineAttivita are set independently. Neither setter compares
        /// the two dates, so any pair of values is stored as given.
        /// </summary>
        public DateTime? DataInizioAttivita
        {
            get { return datainizioattivita; }
            set
            {
                datainizioattivita = value;
                OnPropertyChanged("DataInizioAttivita");
            }
        }

        public DateTime? DataFineAttivita
        {
            get { return datafineattivita; }
            set
            {
                datafineattivita = value;
                OnPropertyChanged("DataFineAttivita");
            }
        }

        public DateTime? CostituzioneData
        {
            get { return costituzionedata; }
            set
            {
                costituzionedata = value;
                OnPropertyChanged("CostituzioneData");
            }
        }

        /// <summary>
        /// The attribute only declares a maximum length. The setter itself stores a 60-character
        /// string unchanged, and the same applies to every LunghezzaMax property below.
        /// </summary>
        [LunghezzaMax(50)]
        public string CostituzioneNotaio
        {
            get { return costituzionenotaio; }
            set
            {
                costituzionenotaio = value;
                OnPropertyChanged("CostituzioneNotaio");
            }
        }

        /// <summary>
        /// Declared with a limit of 4 characters. As with the other string limits, nothing in this
        /// setter enforces it.
        /// </summary>
        [LunghezzaMax(4)]
        public string CostituzioneComune
        {
            get { return costituzionecomune; }
            set
            {
                costituzionecomune = value;
                OnPropertyChanged("CostituzioneComune");
            }
        }

        [LunghezzaMax(12)]
        public string CostituzioneRepertorio
        {
            get { return costituzionerepertorio; }
            set
            {
                costituzionerepertorio = value;
                OnPropertyChanged("CostituzioneRepertorio");
            }
        }

        [LunghezzaMax(30)]
        public string SiglaSocieta
        {
            get { return siglasocieta; }
            set
            {
                siglasocieta = value;
                OnPropertyChanged("SiglaSocieta");
            }
        }

        [LunghezzaMax(16)]
        public string CodiceFiscaleAziendaFusione
        {
            get { return codicefiscaleaziendafusione; }
            set
            {
                codicefiscaleaziendafusione = value;
                OnPropertyChanged("CodiceFiscaleAziendaFusione");
            }
        }

        [LunghezzaMax(10)]
        public string FormaGiuridica
        {
            get { return formagiuridica; }
            set
            {
                formagiuridica = value;
                OnPropertyChanged("FormaGiuridica");
            }
        }

        /// <summary>
        /// The value is held as an int, so it has no leading zeros. For example, 101 is stored as
        /// 101. Whatever the CifreIntere(4) and RiempiConZeri(true) attributes govern is not
        /// applied in this setter.
        /// </summary>
        [CifreIntere(4)]
        [RiempiConZeri(true)]
        public int? PeriodoContabilitaInizio
        {
            get { return periodocontabilitainizio; }
            set
            {
                periodocontabilitainizio = value;
                OnPropertyChanged("PeriodoContabilitaInizio");
            }
        }

        /// <summary>
        /// Same attributes and behaviour as PeriodoContabilitaInizio. The two properties are not
        /// compared with each other anywhere in this class.
        /// </summary>
        [CifreIntere(4)]
        [RiempiConZeri(true)]
        public int? PeriodoContabilitaFine
        {
            get { return periodocontabilitafine; }
            set
            {
                periodocontabilitafine = value;
                OnPropertyChanged("PeriodoContabilitaFine");
            }
        }

        /// <summary>
        /// Decimal kept at full precision. The setter does not round to the declared
        /// CifreDecimali(2), so a value such as 1000.005 is stored as given.
        /// </summary>
        [CifreIntere(8), CifreDecimali(2)]
        public decimal? CapitalprineVane
        {
            get { return capitalprinevane; }
            set
            {
                capitalprinevane = value;
                OnPropertyChanged("CapitalprineVane");
            }
        }

        /// <summary>
        /// A bool? has three states here: true, false and null. Null means never set and is not the
        /// same as false.
        /// </summary>
        public bool? CapitalprineVaneVersato
        {
            get { return capitalprinevaneversato; }
            set
            {
                capitalprinevaneversato = value;
                OnPropertyChanged("CapitalprineVaneVersato");
            }
        }

        [LunghezzaMax(50)]
        public string CapoGruppoNome
        {
            get { return capogrupponome; }
            set
            {
                capogrupponome = value;
                OnPropertyChanged("CapoGruppoNome");
            }
        }

        [LunghezzaMax(30)]
        public string CapoGruppoPaese
        {
            get { return capogruppopaese; }
            set
            {
                capogruppopaese = value;
                OnPropertyChanged("CapoGruppoPaese");
            }
        }

        public DateTime? CoopDataIscrizione
        {
            get { return coopdataiscrizione; }
            set
            {
                coopdataiscrizione = value;
                OnPropertyChanged("CoopDataIscrizione");
            }
        }

        [LunghezzaMax(12)]
        public string CoopNumeroIscrizione
        {
            get { return coopnumeroiscrizione; }
            set
            {
                coopnumeroiscrizione = value;
                OnPropertyChanged("CoopNumeroIscrizione");
            }
        }

        /// <summary>
        /// Object reference for the second Anagrafica. RagSocDomiciliazioneAtti below is a separate
        /// string, and nothing fills it from this object.
        /// </summary>
        public Anagrafica DomiciliazioneAtti
        {
            get { return domiciliazioneatti; }
            set
            {
                domiciliazioneatti = value;
                OnPropertyChanged("DomiciliazioneAtti");
            }
        }

        public string RagSocDomiciliazioneAtti
        {
            get { return ragsocdomiciliazioneatti; }
            set
            {
                ragsocdomiciliazioneatti = value;
                OnPropertyChanged("RagSocDomiciliazioneAtti");
            }
        }

        /// <summary>
        /// Nullable int carrying a CifreIntere(4) attribute. The setter does not check the range,
        /// so any int or null is accepted.
        /// </summary>
        [CifreIntere(4)]
        public int? EsercizioCorrente
        {
            get { return eserciziocorrente; }
            set
            {
                eserciziocorrente = value;
                OnPropertyChanged("EsercizioCorrente");
            }
        }

        /// <summary>
        /// Notifies under "StrutturaBilancio", the property name, not under the type name
        /// PianoDeiConti.
        /// </summary>
        public PianoDeiConti StrutturaBilancio
        {
            get { return strutturabilancio; }
            set
            {
                strutturabilancio = value;
                OnPropertyChanged("StrutturaBilancio");
            }
        }

        /// <summary>
        /// Studio, StudioInizioRapporto and StudioFineRapporto are three independent properties.
        /// Clearing Studio leaves both dates in place.
        /// </summary>
        public Studio Studio
        {
            get { return studio; }
            set
            {
                studio = value;
                OnPropertyChanged("Studio");
            }
        }

        public DateTime? StudioInizioRapporto
        {
            get { return studioiniziorapporto; }
            set
            {
                studioiniziorapporto = value;
                OnPropertyChanged("StudioInizioRapporto");
            }
        }

        public DateTime? StudioFineRapporto
        {
            get { return studiofinerapporto; }
            set
            {
                studiofinerapporto = value;
                OnPropertyChanged("StudioFineRapporto");
            }
        }

        /// <summary>
        /// Single-character string limit, declared only. A null, an empty or a longer string is
        /// stored without complaint.
        /// </summary>
        [LunghezzaMax(1)]
        public string TipoVersamentoF24
        {
            get { return tipoversamentof24; }
            set
            {
                tipoversamentof24 = value;
                OnPropertyChanged("TipoVersamentoF24");
            }
        }

        /// <summary>
        /// InailSede, InailNumero and InailControCodice are kept as separate numeric fields. No
        /// combined value is built from them in this class.
        /// </summary>
        [CifreIntere(5)]
        public int? InailSede
        {
            get { return inailsede; }
            set
            {
                inailsede = value;
                OnPropertyChanged("InailSede");
            }
        }

        /// <summary>
        /// A 9-digit value fits comfortably in an int, whose maximum of 2,147,483,647 has 10
        /// digits. The largest 9-digit value, 999,999,999, is stored without overflow.
        /// </summary>
        [CifreIntere(9)]
        public int? InailNumero
        {
            get { return inailnumero; }
            set
            {
                inailnumero = value;
                OnPropertyChanged("InailNumero");
            }
        }

        /// <summary>
        /// Nullable byte, so the stored value must lie in 0..255 or be null. The conversion from
        /// any wider input type happens before this setter.
        /// </summary>
        [CifreIntere(2)]
        public byte? InailControCodice
        {
            get { return inailcontrocodice; }
            set
            {
                inailcontrocodice = value;
                OnPropertyChanged("InailControCodice");
            }
        }

        public bool? IrregolaritaContributiva
        {
            get { return irregolaritacontributiva; }
            set
            {
                irregolaritacontributiva = value;
                OnPropertyChanged("IrregolaritaContributiva");
            }
        }

        /// <summary>
        /// The string passed to OnPropertyChanged must match the property name exactly, including
        /// the lowercase "sw" prefix. Renaming the property without changing the string would leave
        /// listeners watching a name that is never raised.
        /// </summary>
        public bool? swPresenzeOnline
        {
            get { return swpresenzeonline; }
            set
            {
                swpresenzeonline = value;
                OnPropertyChanged("swPresenzeOnline");
            }
        }

        /// <summary>
        /// Plain string with no length attribute, unlike most string properties in this class. Any
        /// length is stored.
        /// </summary>
        public string LogoVendite
        {
            get { return logovendite; }
            set
            {
                logovendite = value;
                OnPropertyChanged("LogoVendite");
            }
        }

        [LunghezzaMax(30)]
        public string CameraCommercio
        {
            get { return cameracommercio; }
            set
            {
                cameracommercio = value;
                OnPropertyChanged("CameraCommercio");
            }
        }

        [LunghezzaMax(12)]
        public string NumeroIscrizioneRegistro
        {
            get { return numeroiscrizioneregistro; }
            set
            {
                numeroiscrizioneregistro = value;
                OnPropertyChanged("NumeroIscrizioneRegistro");
            }
        }

        public bool? swSocioUnico
        {
            get { return swsociounico; }
            set
            {
                swsociounico = value;
                OnPropertyChanged("swSocioUnico");
            }
        }

        [LunghezzaMax(50)]
        public string SocietaAttivitaDirezioneCoordinamento
        {
            get { return societaattivitadirezionecoordinamento; }
            set
            {
                societaattivitadirezionecoordinamento = value;
                OnPropertyChanged("SocietaAttivitaDirezioneCoordinamento");
            }
        }

        [LunghezzaMax(10)]
        public string CodiceBilancioCEE
        {
            get { return codicebilanciocee; }
            set
            {
                codicebilanciocee = value;
                OnPropertyChanged("CodiceBilancioCEE");
            }
        }

        [CifreIntere(4)]
        public int? ForzaDisabili
        {
            get { return forzadisabili; }
            set
            {
                forzadisabili = value;
                OnPropertyChanged("ForzaDisabili");
            }
        }

        public bool? swEsclusioneForzaDisabili
        {
            get { return swesclusioneforzadisabili; }
            set
            {
                swesclusioneforzadisabili = value;
                OnPropertyChanged("swEsclusioneForzaDisabili");
            }
        }

        public string TipoServizioOnline
        {
            get { return tiposervizioonline; }
            set
            {
                tiposervizioonline = value;
                OnPropertyChanged("TipoServizioOnline");
            }
        }

        public string EmailFiscalista
        {
            get { return emailfiscalista; }
            set
            {
                emailfiscalista = value;
                OnPropertyChanged("EmailFiscalista");
            }
        }

        public string PasswordZip
        {
            get { return passwordzip; }
            set
            {
                passwordzip = value;
                OnPropertyChanged("PasswordZip");
            }
        }

        /// <summary>
        /// Nullable int, distinct from the FE string and flag properties that follow. Setting one
        /// FE property never changes the others.
        /// </summary>
        public int? FEIdFE
        {
            get { return feidfe; }
            set
            {
                feidfe = value;
                OnPropertyChanged("FEIdFE");
            }
        }

        /// <summary>
        /// The declared limit is 100 characters. The setter does not check the address format or
        /// its length.
        /// </summary>
        [LunghezzaMax(100)]
        public string FEIndirizzoEmailInvioXML
        {
            get { return feindirizzoemailinvioxml; }
            set
            {
                feindirizzoemailinvioxml = value;
                OnPropertyChanged("FEIndirizzoEmailInvioXML");
            }
        }

        [LunghezzaMax(1)]
        public string FETipoInvioXML
        {
            get { return fetipoinvioxml; }
            set
            {
                fetipoinvioxml = value;
                OnPropertyChanged("FETipoInvioXML");
            }
        }

        [LunghezzaMax(256)]
        public string FECartellaImportFile
        {
            get { return fecartellaimportfile; }
            set
            {
                fecartellaimportfile = value;
                OnPropertyChanged("FECartellaImportFile");
            }
        }

        /// <summary>
        /// FEswInvioDifferito and FEswInvioDifferitoEmail are independent flags. Turning one on
        /// does not change the other.
        /// </summary>
        public bool? FEswInvioDifferito
        {
            get { return feswinviodifferito; }
            set
            {
                feswinviodifferito = value;
                OnPropertyChanged("FEswInvioDifferito");
            }
        }

        public bool? FEswInvioDifferitoEmail
        {
            get { return feswinviodifferitoemail; }
            set
            {
                feswinviodifferitoemail = value;
                OnPropertyChanged("FEswInvioDifferitoEmail");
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

        public bool? swPassaggioCentroPaghe
        {
            get { return swpassaggiocentropaghe; }
            set
            {
                swpassaggiocentropaghe = value;
                OnPropertyChanged("swPassaggioCentroPaghe");
            }
        }

    }

    /// <summary>
    /// Record tied to a company by the short IdAzienda, not by an Aziende reference. It implements
    /// IDataErrorInfo so that a bound view can ask for a per-field error message.
    /// </summary>
    public class Aziendecarichprinevani : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        private Anagrafica anagrafica;
        private string ragionprinevane;
        private string cognome;
        private string nome;
        /// <summary>
        /// Non-nullable bool, so a new instance starts as false. Unlike the bool? flags elsewhere,
        /// it cannot represent "not set".
        /// </summary>
        private bool firmadichiarazioni;
        /// <summary>
        /// Non-nullable byte that starts at 0. The indexer treats 0 as missing, so every new
        /// instance fails validation until Carica is given a non-zero value.
        /// </summary>
        private byte carica;
        private DateTime? datanomina;
        private DateTime? datafinenomina;
        private DateTime? dataaperturafallimento;
        private byte? caricarevisione;
        /// <summary>
        /// Declared as int, whereas Aziende uses short for its own Id. The indexer treats 0, the
        /// default value, as missing.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// Stored as a plain number with no reference to an Aziende instance. Unlike in
        /// Aziendedatiannuali, the indexer in this class does not check it.
        /// </summary>
        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }

        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); }
        }

        public string Cognome
        {
            get { return cognome; }
            set
            {
                cognome = value;
                OnPropertyChanged("Cognome");
            }
        }

        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }

        public bool FirmaDichiarazioni
        {
            get { return firmadichiarazioni; }
            set
            {
                firmadichiarazioni = value;
                OnPropertyChanged("FirmaDichiarazioni");
            }
        }

        /// <summary>
        /// Attribute argument 2 is declared only. The byte type alone bounds the value to 0..255.
        /// </summary>
        [CifreIntere(2)]
        public byte Carica
        {
            get { return carica; }
            set
            {
                carica = value;
                OnPropertyChanged("Carica");
            }
        }

        public DateTime? DataNomina
        {
            get { return datanomina; }
            set
            {
                datanomina = value;
                OnPropertyChanged("DataNomina");
            }
        }

        /// <summary>
        /// DataNomina and DataFineNomina are not compared with each other by this class.
        /// </summary>
        public DateTime? DataFineNomina
        {
            get { return datafinenomina; }
            set
            {
                datafinenomina = value;
                OnPropertyChanged("DataFineNomina");
            }
        }

        public DateTime? DataAperturaFallimento
        {
            get { return dataaperturafallimento; }
            set
            {
                dataaperturafallimento = value;
                OnPropertyChanged("DataAperturaFallimento");
            }
        }

        /// <summary>
        /// Nullable byte, separate from Carica. It is not part of validation, so null or 0 here
        /// never affects IsValid.
        /// </summary>
        [CifreIntere(1)]
        public byte? CaricaRevisione
        {
            get { return caricarevisione; }
            set
            {
                caricarevisione = value;
                OnPropertyChanged("CaricaRevisione");
            }
        }

        /// <summary>
        /// Returns null on every call, so no object-level error message is produced. All error
        /// reporting goes through the indexer below.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        /// <summary>
        /// Called once per column name. It returns a message only for the column asked about, but
        /// sets IsValid from both checks. For example, with Id = 5 and Carica = 0, asking for "Id"
        /// returns null and IsValid becomes false. Asking for "Carica" then returns the message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Reset at the start of each lookup so that IsValid reflects the current values.
                // Without it, a single false result would stay false even after both fields were
                // filled in.
                this.IsValid = true;
                // One message string is shared by both checks, so a caller cannot tell the two
                // failures apart by text, only by which column it asked for.
                string msg = "Campo obbligatorio";
                string result = null;
                // Zero is the default for int, so a record whose Id has never been set fails here.
                if (this.Id == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Id") result = msg;
                }
                // The check runs even when an earlier check has already failed, so IsValid ends up
                // false if either field is 0, and result depends only on columnName.
                if (this.Carica == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Carica") result = msg;
                }
                return result;
            }
        }
    }
    /// <summary>
    /// Per-year record for a company. It carries both the number IdAzienda and an Aziende
    /// reference, and neither is kept in step with the other. It implements IDataErrorInfo in the
    /// same way as Aziendecarichprinevani, but checks IdAzienda and Anno instead of Id and Carica.
    /// </summary>
    public class Aziendedatiannuali : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private short idazienda;
        /// <summary>
        /// Short year value. It starts at 0, which the indexer reports as missing.
        /// </summary>
        private short anno;
        private decimal? importoanticipatoinail;
        private bool? swcomunicazioneivaannuale;
        private bool? swmodello11autonomo;
        private string protocollo770x730;
        private string protocollocsox730;
        private DateTime? dataimpegnocso;
        private bool? swrateazioneinail;
        private bool? swconfermarateazioneinail;
        private bool? swrequisitil2962006;
        private bool? swdelegainailseparata;
        private bool? swesclusioneinail;
        private DateTime? giornalebollatodataregistrazione;
        private int? giornalebollatonumeroregistrazione;
        private int? giornalebollatopagina;
        private int? giornalebollatorigo;
        private decimal? giornalebollatodare;
        private decimal? giornalebollatoavere;
        private decimal? impostasostitutivatesoreria;
        /// <summary>
        /// Object reference that is set only through the Azienda property at the end of the class.
        /// It is null until a caller assigns it.
        /// </summary>
        private Aziende azienda;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public short IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        /// <summary>
        /// Stored as a short with only a declared CifreIntere(4) attribute. The setter accepts
        /// negative or 5-digit values as well.
        /// </summary>
        [CifreIntere(4)]
        public short Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Decimal with declared limits of 6 integer digits and 2 decimals. It is stored unrounded.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImportoAnticipatoInail
        {
            get { return importoanticipatoinail; }
            set
            {
                importoanticipatoinail = value;
                OnPropertyChanged("ImportoAnticipatoInail");
            }
        }

        public bool? swComunicazioneIvaAnnuale
        {
            get { return swcomunicazioneivaannuale; }
            set
            {
                swcomunicazioneivaannuale = value;
                OnPropertyChanged("swComunicazioneIvaAnnuale");
            }
        }

        public bool? swModello11Autonomo
        {
            get { return swmodello11autonomo; }
            set
            {
                swmodello11autonomo = value;
                OnPropertyChanged("swModello11Autonomo");
            }
        }

        /// <summary>
        /// Protocollo770x730 and ProtocolloCSOx730 share the same 23-character declared limit and
        /// are otherwise unrelated.
        /// </summary>
        [LunghezzaMax(23)]
        public string Protocollo770x730
        {
            get { return protocollo770x730; }
            set
            {
                protocollo770x730 = value;
                OnPropertyChanged("Protocollo770x730");
            }
        }

        [LunghezzaMax(23)]
        public string ProtocolloCSOx730
        {
            get { return protocollocsox730; }
            set
            {
                protocollocsox730 = value;
                OnPropertyChanged("ProtocolloCSOx730");
            }
        }

        public DateTime? DataImpegnoCSO
        {
            get { return dataimpegnocso; }
            set
            {
                dataimpegnocso = value;
                OnPropertyChanged("DataImpegnoCSO");
            }
        }

        /// <summary>
        /// swRateazioneInail and swConfermaRateazioneInail are separate bool? values. Nothing here
        /// requires the second to be null when the first is false.
        /// </summary>
        public bool? swRateazioneInail
        {
            get { return swrateazioneinail; }
            set
            {
                swrateazioneinail = value;
                OnPropertyChanged("swRateazioneInail");
            }
        }

        public bool? swConfermaRateazioneInail
        {
            get { return swconfermarateazioneinail; }
            set
            {
                swconfermarateazioneinail = value;
                OnPropertyChanged("swConfermaRateazioneInail");
            }
        }

        public bool? swRequisitiL2962006
        {
            get { return swrequisitil2962006; }
            set
            {
                swrequisitil2962006 = value;
                OnPropertyChanged("swRequisitiL2962006");
            }
        }

        public bool? swDelegaInailSeparata
        {
            get { return swdelegainailseparata; }
            set
            {
                swdelegainailseparata = value;
                OnPropertyChanged("swDelegaInailSeparata");
            }
        }

        public bool? swEsclusioneInail
        {
            get { return swesclusioneinail; }
            set
            {
                swesclusioneinail = value;
                OnPropertyChanged("swEsclusioneInail");
            }
        }

        /// <summary>
        /// Start of a group of bookkeeping entry fields: a date, a number, a page, a row and
        /// debit/credit amounts. Each one is set on its own.
        /// </summary>
        public DateTime? GiornaleBollatoDataRegistrazione
        {
            get { return giornalebollatodataregistrazione; }
            set
            {
                giornalebollatodataregistrazione = value;
                OnPropertyChanged("GiornaleBollatoDataRegistrazione");
            }
        }

        [CifreIntere(6)]
        public int? GiornaleBollatoNumeroRegistrazione
        {
            get { return giornalebollatonumeroregistrazione; }
            set
            {
                giornalebollatonumeroregistrazione = value;
                OnPropertyChanged("GiornaleBollatoNumeroRegistrazione");
            }
        }

        [CifreIntere(6)]
        public int? GiornaleBollatoPagina
        {
            get { return giornalebollatopagina; }
            set
            {
                giornalebollatopagina = value;
                OnPropertyChanged("GiornaleBollatoPagina");
            }
        }

        [CifreIntere(6)]
        public int? GiornaleBollatoRigo
        {
            get { return giornalebollatorigo; }
            set
            {
                giornalebollatorigo = value;
                OnPropertyChanged("GiornaleBollatoRigo");
            }
        }

        /// <summary>
        /// GiornaleBollatoDare and GiornaleBollatoAvere are stored independently. The class neither
        /// compares them nor computes a balance from them.
        /// </summary>
        [CifreIntere(11), CifreDecimali(2)]
        public decimal? GiornaleBollatoDare
        {
            get { return giornalebollatodare; }
            set
            {
                giornalebollatodare = value;
                OnPropertyChanged("GiornaleBollatoDare");
            }
        }

        [CifreIntere(11), CifreDecimali(2)]
        public decimal? GiornaleBollatoAvere
        {
            get { return giornalebollatoavere; }
            set
            {
                giornalebollatoavere = value;
                OnPropertyChanged("GiornaleBollatoAvere");
            }
        }

        /// <summary>
        /// Decimal with declared 6 integer digits and 2 decimals, held unrounded like the other
        /// amounts.
        /// </summary>
        [CifreIntere(6), CifreDecimali(2)]
        public decimal? ImpostaSostitutivaTesoreria
        {
            get { return impostasostitutivatesoreria; }
            set
            {
                impostasostitutivatesoreria = value;
                OnPropertyChanged("ImpostaSostitutivaTesoreria");
            }
        }

        /// <summary>
        /// Always null, as in Aziendecarichprinevani, so only the indexer supplies error text.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // Each call starts from IsValid = true and recomputes it, so the flag always
                // matches the latest IdAzienda and Anno values.
                this.IsValid = true;
                string msg = "Campo obbligatorio";
                string result = null;
                // IdAzienda is a short with default 0, so a yearly record that is not yet tied to
                // a company is reported as missing bridator company. For example, IdAzienda = 0 and
                // Anno = 2023 give "Campo obbligatorio" for "IdAzienda" and nothing for "Anno",
                // and IsValid ends up false.
                if (this.IdAzienda == 0)
                {
                    this.IsValid = false;
                    if (columnName == "IdAzienda") result = msg;
                }
                // Checked whatever columnName is. For example, with IdAzienda = 5 and Anno = 0,
                // asking for "IdAzienda" returns null, yet IsValid is false.
                if (this.Anno == 0)
                {
                    this.IsValid = false;
                    if (columnName == "Anno") result = msg;
                }
                return result;
            }
        }

        /// <summary>
        /// Assigning an Aziende here leaves IdAzienda unchanged, and the IdAzienda check in the
        /// indexer reads only the number. Callers that set this reference must also set IdAzienda
        /// for validation to pass.
        /// </summary>
        public Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }
    }

    /// <summary>
    /// Bank account record linked to an Anagrafica rather than to a company. It has no
    /// IDataErrorInfo, so it reports no field errors and never writes IsValid.
    /// </summary>
    public class Conticorrenti : ZENRELORModel
    {
        private int id;
        private Anagrafica anagrafica;
        private string iban;
        private bool? swpredefinito;
        private string intestatario;
        private string swift;
        private string bic;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set { anagrafica = value; OnPropertyChanged("Anagrafica"); }
        }

        /// <summary>
        /// The 27-character limit is declared only. The setter does not check the IBAN format, its
        /// check digits or its length.
        /// </summary>
        [LunghezzaMax(27)]
        public string Iban
        {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("Iban");
            }
        }

        /// <summary>
        /// Flag for a single account. This class has no link to other accounts, so setting it to
        /// true here never clears it on another instance.
        /// </summary>
        public bool? swPredefinito
        {
            get { return swpredefinito; }
            set
            {
                swpredefinito = value;
                OnPropertyChanged("swPredefinito");
            }
        }

        [LunghezzaMax(30)]
        public string Intestatario
        {
            get { return intestatario; }
            set
            {
                intestatario = value;
                OnPropertyChanged("Intestatario");
            }
        }

        /// <summary>
        /// Swift and Bic are separate fields with the same 11-character declared limit. Neither is
        /// copied from the other.
        /// </summary>
        [LunghezzaMax(11)]
        public string Swift
        {
            get { return swift; }
            set
            {
                swift = value;
                OnPropertyChanged("Swift");
            }
        }

        [LunghezzaMax(11)]
        public string Bic
        {
            get { return bic; }
            set
            {
                bic = value;
                OnPropertyChanged("Bic");
            }
        }
    }
    /// <summary>
    /// Record tied to a company through an Aziende reference rather than a numeric id. It also owns
    /// a collection of Aziendeappaltocommessa items.
    /// </summary>
    public class Aziendeappalto : ZENRELORModel
    {
        private int id;
        private Aziende azienda;
        private string descrizione;
        private DateTime? datainizio;
        private DateTime? datafine;
        private string tipologialavoro;
        /// <summary>
        /// Anagrafica reference, kept apart from the nullable int enteappaltante below. Neither one
        /// is derived from the other.
        /// </summary>
        private Anagrafica anagraficaenteappaltante;
        private int? enteappaltante;
        private string entetipo;
        private string cetipolavoro;
        /// <summary>
        /// Null until a caller assigns a collection. Code that adds items must create the
        /// collection first.
        /// </summary>
        private ObservableCollection<Aziendeappaltocommessa> commesse;
        private string cip;
        private string numeroprotocollo;
        private bool? swcoobbligato;
        private byte? unitaoperativa;
        private byte? unitaproduttiva;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public Aziende Azienda
        {
            get { return azienda; }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }

        [LunghezzaMax(60)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        /// <summary>
        /// DataInizio and DataFine are not compared, so the setters accept any order or a null in
        /// either field.
        /// </summary>
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        [LunghezzaMax(100)]
        public string TipologiaLavoro
        {
            get { return tipologialavoro; }
            set
            {
                tipologialavoro = value;
                OnPropertyChanged("TipologiaLavoro");
            }
        }

        public Anagrafica AnagraficaEnteAppaltante
        {
            get { return anagraficaenteappaltante; }
            set { anagraficaenteappaltante = value; OnPropertyChanged("AnagraficaEnteAppaltante"); }
        }

        /// <summary>
        /// Plain nullable number kept beside AnagraficaEnteAppaltante. Changing one never updates
        /// the other.
        /// </summary>
        public int? EnteAppaltante
        {
            get { return enteappaltante; }
            set
            {
                enteappaltante = value;
                OnPropertyChanged("EnteAppaltante");
            }
        }

        /// <summary>
        /// EnteTipo and CETipoLavoro each declare a 2-character limit and are stored as given.
        /// </summary>
        [LunghezzaMax(2)]
        public string EnteTipo
        {
            get { return entetipo; }
            set
            {
                entetipo = value;
                OnPropertyChanged("EnteTipo");
            }
        }

        [LunghezzaMax(2)]
        public string CETipoLavoro
        {
            get { return cetipolavoro; }
            set
            {
                cetipolavoro = value;
                OnPropertyChanged("CETipoLavoro");
            }
        }

        /// <summary>
        /// Replacing the collection raises "Commesse". Adding or removing items inside the same
        /// ObservableCollection raises only that collection's own CollectionChanged event, not a
        /// property notification on this object.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> Commesse
        {
            get { return commesse; }
            set { commesse = value; OnPropertyChanged("Commesse"); }
        }

        /// <summary>
        /// CIP and NumeroProtocollo have no length attribute, unlike the other strings in this
        /// class, so any length is stored.
        /// </summary>
        public string CIP
        {
            get { return cip; }
            set
            {
                cip = value;
                OnPropertyChanged("CIP");
            }
        }

        public string NumeroProtocollo
        {
            get { return numeroprotocollo; }
            set
            {
                numeroprotocollo = value;
                OnPropertyChanged("NumeroProtocollo");
            }
        }

        /// <summary>
        /// Three-state flag: null means never set and is distinct from false.
        /// </summary>
        public bool? swCoobbligato
        {
            get { return swcoobbligato; }
            set
            {
                swcoobbligato = value;
                OnPropertyChanged("swCoobbligato");
            }
        }

        /// <summary>
        /// UnitaOperativa and UnitaProduttiva are nullable bytes with a declared 2-digit limit. The
        /// byte type bounds each one to 0..255, and the two are independent of each other.
        /// </summary>
        [CifreIntere(2)]
        public byte? UnitaOperativa
        {
            get { return unitaoperativa; }
            set
            {
                unitaoperativa = value;
                OnPropertyChanged("UnitaOperativa");
            }
        }

        [CifreIntere(2)]
        public byte? UnitaProduttiva
        {
            get { return unitaproduttiva; }
            set
            {
                unitaproduttiva = value;
                OnPropertyChanged("UnitaProduttiva");
            }
        }
    }
}
