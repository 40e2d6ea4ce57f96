/*
 * Describes one item of the kind held in Aziendeattivita.ListaEnti as a bindable model. Each field
 * sits behind a property whose setter stores the value and calls OnPropertyChanged with the
 * property's name, without comparing old and new values. The record owns a nested
 * ObservableCollection of Aziendeentireferenteunico. It also keeps a CassaEdile object next to the
 * separate IdCasseEdili number. Unlike Aziendeattivita it implements no IDataErrorInfo. The
 * LunghezzaMax and CifreIntere attributes are the only declared limits, and no setter enforces
 * them.
 */
using CalcoloCedolini.VVModel;
using Libreria;
using LibreriaPaghe;
using System.Collections.ObjectModel;
using System.Windows;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Template per la gestione di Aziendeenti in formato VM.
    /// </summary>
    public class Aziendeenti : ZENRELORModel
    {
        private int id;
        /// <summary>
        /// Same short type as Aziendeattivita.IdAziende, so a value copies across without a cast;
        /// the range is -32768 to 32767.
        /// </summary>
        private short idaziende;
        /// <summary>
        /// A plain int with no attribute, so TipoEnte reads 0 until assigned, unlike the nullable
        /// fields.
        /// </summary>
        private int tipoente;
        /// <summary>
        /// Non-nullable strings that start null until a value is assigned.
        /// </summary>
        private string matricola;
        private string descrizione;
        private bool? swctrmalattiaseparati;
        private int? forzasemestreprecedente;
        private bool? swriduzioneiscrittiivs;
        private bool? swctrmalattiaaggiuntivi;
        private bool? swesclusioneinvio;
        private string? enpalscategoria;
        private string? enpalssede;
        /// <summary>
        /// The DA-prefixed fields form one group: DACida, DAComune, DAProgressivo, DATipoDitta1 and
        /// DATipoDitta2, the two DAsw flags, DATipoRegistro and DATipoAgevolazione. Each is
        /// nullable and set on its own, and nothing ties their values together.
        /// </summary>
        private int? dacida;
        private string? dacomune;
        private int? daprogressivo;
        private int? datipoditta1;
        private int? datipoditta2;
        private bool? daswaccentramento;
        private bool? daswriallineamento;
        private string? tipoposizione;
        private int? idcasseedili;
        private bool? swtfrtesoreria;
        private string? datiporegistro;
        private string? datipoagevolazione;
        private bool? swfondoresiduale;
        /// <summary>
        /// The only decimal on the record; it is nullable and carries no CifreIntere or
        /// CifreDecimali, so no digit limits are declared for it.
        /// </summary>
        private decimal? fondosanitarionazionaleimpiegati;
        private bool? swesclusioneanfdm;
        /// <summary>
        /// Starts null; a caller must assign a collection through ListaAziendeEntiReferenteUnico
        /// before items can be added.
        /// </summary>
        private ObservableCollection<Aziendeentireferenteunico> listaaziendeentireferenteunico;
        private bool? swanfcigderoga;
        private bool? swfondobilaterale;
        private bool? swversamentocigs;
        private int? idfondosolidarietainps;
        private string? csc;
        private string? codautorizzazione;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public short IdAziende
        {
            get { return idaziende; }
            set
            {
                idaziende = value;
                OnPropertyChanged("IdAziende");
            }
        }

        public int TipoEnte
        {
            get { return tipoente; }
            set
            {
                tipoente = value;
                OnPropertyChanged("TipoEnte");
            }
        }

        /// <summary>
        /// Kept as a string capped by LunghezzaMax(13), so leading zeros survive; the setter still
        /// stores any length.
        /// </summary>
        [LunghezzaMax(13)]
        public string Matricola
        {
            get { return matricola; }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public bool? swCtrMalattiaSeparati
        {
            get { return swctrmalattiaseparati; }
            set
            {
                swctrmalattiaseparati = value;
                OnPropertyChanged("swCtrMalattiaSeparati");
            }
        }

        /// <summary>
        /// A number, not a flag. CifreIntere(4) is metadata only: the setter stores any int, e.g.
        /// 12345, and null means no value.
        /// </summary>
        [CifreIntere(4)]
        public int? ForzaSemestrePrecedente
        {
            get { return forzasemestreprecedente; }
            set
            {
                forzasemestreprecedente = value;
                OnPropertyChanged("ForzaSemestrePrecedente");
            }
        }

        public bool? swRiduzioneIscrittiIvs
        {
            get { return swriduzioneiscrittiivs; }
            set
            {
                swriduzioneiscrittiivs = value;
                OnPropertyChanged("swRiduzioneIscrittiIvs");
            }
        }

        public bool? swCtrMalattiaAggiuntivi
        {
            get { return swctrmalattiaaggiuntivi; }
            set
            {
                swctrmalattiaaggiuntivi = value;
                OnPropertyChanged("swCtrMalattiaAggiuntivi");
            }
        }

        public bool? swEsclusioneInvio
        {
            get { return swesclusioneinvio; }
            set
            {
                swesclusioneinvio = value;
                OnPropertyChanged("swEsclusioneInvio");
            }
        }

        /// <summary>
        /// EnpalsCategoria (3 characters) and EnpalsSede (2 characters) are short code strings; as
        /// with every LunghezzaMax here, the limit is declared, not applied in the setter.
        /// </summary>
        [LunghezzaMax(3)]
        public string? EnpalsCategoria
        {
            get { return enpalscategoria; }
            set
            {
                enpalscategoria = value;
                OnPropertyChanged("EnpalsCategoria");
            }
        }

        [LunghezzaMax(2)]
        public string? EnpalsSede
        {
            get { return enpalssede; }
            set
            {
                enpalssede = value;
                OnPropertyChanged("EnpalsSede");
            }
        }

        [CifreIntere(11)]
        public int? DACida
        {
            get { return dacida; }
            set
            {
                dacida = value;
                OnPropertyChanged("DACida");
            }
        }

        [LunghezzaMax(4)]
        public string? DAComune
        {
            get { return dacomune; }
            set
            {
                dacomune = value;
                OnPropertyChanged("DAComune");
            }
        }

        public int? DAProgressivo
        {
            get { return daprogressivo; }
            set
            {
                daprogressivo = value;
                OnPropertyChanged("DAProgressivo");
            }
        }

        public int? DATipoDitta1
        {
            get { return datipoditta1; }
            set
            {
                datipoditta1 = value;
                OnPropertyChanged("DATipoDitta1");
            }
        }

        public int? DATipoDitta2
        {
            get { return datipoditta2; }
            set
            {
                datipoditta2 = value;
                OnPropertyChanged("DATipoDitta2");
            }
        }

        public bool? DAswAccentramento
        {
            get { return daswaccentramento; }
            set
            {
                daswaccentramento = value;
                OnPropertyChanged("DAswAccentramento");
            }
        }

        public bool? DAswRiallineamento
        {
            get { return daswriallineamento; }
            set
            {
                daswriallineamento = value;
                OnPropertyChanged("DAswRiallineamento");
            }
        }

        /// <summary>
        /// TipoPosizione and DATipoRegistro are single-character codes by their LunghezzaMax(1); no
        /// list of allowed characters is checked here.
        /// </summary>
        [LunghezzaMax(1)]
        public string? TipoPosizione
        {
            get { return tipoposizione; }
            set
            {
                tipoposizione = value;
                OnPropertyChanged("TipoPosizione");
            }
        }

        /// <summary>
        /// Setting IdCasseEdili neither loads nor replaces the CassaEdile object, so the number and
        /// the object can differ.
        /// </summary>
        public int? IdCasseEdili
        {
            get { return idcasseedili; }
            set
            {
                idcasseedili = value;
                OnPropertyChanged("IdCasseEdili");
            }
        }

        public bool? swTfrTesoreria
        {
            get { return swtfrtesoreria; }
            set
            {
                swtfrtesoreria = value;
                OnPropertyChanged("swTfrTesoreria");
            }
        }

        [LunghezzaMax(1)]
        public string? DATipoRegistro
        {
            get { return datiporegistro; }
            set
            {
                datiporegistro = value;
                OnPropertyChanged("DATipoRegistro");
            }
        }

        public string? DATipoAgevolazione
        {
            get { return datipoagevolazione; }
            set
            {
                datipoagevolazione = value;
                OnPropertyChanged("DATipoAgevolazione");
            }
        }

        public bool? swFondoResiduale
        {
            get { return swfondoresiduale; }
            set
            {
                swfondoresiduale = value;
                OnPropertyChanged("swFondoResiduale");
            }
        }

        public decimal? FondoSanitarioNazionaleImpiegati
        {
            get { return fondosanitarionazionaleimpiegati; }
            set
            {
                fondosanitarionazionaleimpiegati = value;
                OnPropertyChanged("FondoSanitarioNazionaleImpiegati");
            }
        }

        public bool? swEsclusioneAnfDm
        {
            get { return swesclusioneanfdm; }
            set
            {
                swesclusioneanfdm = value;
                OnPropertyChanged("swEsclusioneAnfDm");
            }
        }

        /// <summary>
        /// Auto-property: assigning a new Casseedili raises no notification, so bound views keep
        /// showing the previous one.
        /// </summary>
        public Casseedili CassaEdile { get; set; }

        /// <summary>
        /// Replacing the list notifies; changes to items inside it surface only through the
        /// ObservableCollection's own events.
        /// </summary>
        public ObservableCollection<Aziendeentireferenteunico> ListaAziendeEntiReferenteUnico
        {
            get { return listaaziendeentireferenteunico; }
            set
            {
                listaaziendeentireferenteunico = value;
                OnPropertyChanged("ListaAziendeEntiReferenteUnico");
            }
        }

        public bool? swANFCigDeroga
        {
            get { return swanfcigderoga; }
            set
            {
                swanfcigderoga = value;
                OnPropertyChanged("swANFCigDeroga");
            }
        }

        public bool? swFondoBilaterale
        {
            get { return swfondobilaterale; }
            set
            {
                swfondobilaterale = value;
                OnPropertyChanged("swFondoBilaterale");
            }
        }

        public bool? swVersamentoCIGS
        {
            get { return swversamentocigs; }
            set
            {
                swversamentocigs = value;
                OnPropertyChanged("swVersamentoCIGS");
            }
        }

        public int? IdFondoSolidarietaINPS
        {
            get { return idfondosolidarietainps; }
            set
            {
                idfondosolidarietainps = value;
                OnPropertyChanged("IdFondoSolidarietaINPS");
            }
        }

        /// <summary>
        /// Csc and CodAutorizzazione carry no length attribute, unlike the other code strings in
        /// this class.
        /// </summary>
        public string? Csc
        {
            get { return csc; }
            set
            {
                csc = value;
                OnPropertyChanged("Csc");
            }
        }

        public string? CodAutorizzazione
        {
            get { return codautorizzazione; }
            set
            {
                codautorizzazione = value;
                OnPropertyChanged("CodAutorizzazione");
            }
        }

    }
}
