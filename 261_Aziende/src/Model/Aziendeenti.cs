/*
 * Holds one Aziendeenti record for an Aziende: the type and its description, registration numbers,
 * many nullable switches, codes and amounts, a Casseedili reference and ship data. All properties
 * follow one pattern: the setter assigns the backing field and then calls the inherited
 * OnPropertyChanged with the property name as a literal. That order lets any reaction to the call
 * read the stored value. Nearly all optional values are nullable, so null means "not set" and is
 * distinct from false, 0 or an empty string. Pairs such as a code and its description, or an Id
 * and an object, are plain independent fields, and nothing here keeps them consistent.
 */
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace Aziende.Model
{
    public class Aziendeenti : ZENRELORModel
    {
        /// <summary>
        /// Non-nullable int: a new object reads 0 until assigned.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Model.Aziende azienda;
        public Model.Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        /// <summary>
        /// TipoEnte is a non-nullable int that defaults to 0, while DescrizioneTipoEnte is a
        /// separate string. Changing the number never updates the text, so both must be set
        /// together.
        /// </summary>
        private int tipoente;
        public int TipoEnte
        {
            get { return tipoente; }
            set { tipoente = value; OnPropertyChanged("TipoEnte"); }
        }

        private string descrizionetipoente;
        public string DescrizioneTipoEnte
        {
            get { return descrizionetipoente; }
            set { descrizionetipoente = value; OnPropertyChanged("DescrizioneTipoEnte"); }
        }

        /// <summary>
        /// Matricola is tagged LunghezzaMax(13) and is kept as a string, so any leading zeros
        /// survive as entered.
        /// </summary>
        private string matricola;
        [LunghezzaMax(13)]
        public string Matricola
        {
            get { return matricola; }
            set { matricola = value; OnPropertyChanged("Matricola"); }
        }

        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// This and the other sw-prefixed members are bool?. Each can be true, false or null, and
        /// the setter accepts any of the three.
        /// </summary>
        private bool? swctrmalattiaseparati;
        public bool? swCtrMalattiaSeparati
        {
            get { return swctrmalattiaseparati; }
            set { swctrmalattiaseparati = value; OnPropertyChanged("swCtrMalattiaSeparati"); }
        }

        /// <summary>
        /// ForzaSemestrePrecedente is an int? tagged CifreIntere(4). Null keeps it distinct from an
        /// explicit 0.
        /// </summary>
        private int? forzasemestreprecedente;
        [CifreIntere(4)]
        public int? ForzaSemestrePrecedente
        {
            get { return forzasemestreprecedente; }
            set { forzasemestreprecedente = value; OnPropertyChanged("ForzaSemestrePrecedente"); }
        }

        private bool? swriduzioneiscrittiivs;
        public bool? swRiduzioneIscrittiIvs
        {
            get { return swriduzioneiscrittiivs; }
            set { swriduzioneiscrittiivs = value; OnPropertyChanged("swRiduzioneIscrittiIvs"); }
        }

        private bool? swctrmalattiaaggiuntivi;
        public bool? swCtrMalattiaAggiuntivi
        {
            get { return swctrmalattiaaggiuntivi; }
            set { swctrmalattiaaggiuntivi = value; OnPropertyChanged("swCtrMalattiaAggiuntivi"); }
        }

        private bool? swesclusioneinvio;
        public bool? swEsclusioneInvio
        {
            get { return swesclusioneinvio; }
            set { swesclusioneinvio = value; OnPropertyChanged("swEsclusioneInvio"); }
        }

        /// <summary>
        /// EnpalsCategoria and EnpalsSede are short codes held as strings, tagged LunghezzaMax(3)
        /// and LunghezzaMax(2) respectively.
        /// </summary>
        private string enpalscategoria;
        [LunghezzaMax(3)]
        public string EnpalsCategoria
        {
            get { return enpalscategoria; }
            set { enpalscategoria = value; OnPropertyChanged("EnpalsCategoria"); }
        }

        private string enpalssede;
        [LunghezzaMax(2)]
        public string EnpalsSede
        {
            get { return enpalssede; }
            set { enpalssede = value; OnPropertyChanged("EnpalsSede"); }
        }

        /// <summary>
        /// DACida is an int? tagged CifreIntere(11). The setter stores the value as given.
        /// </summary>
        private int? dacida;
        [CifreIntere(11)]
        public int? DACida
        {
            get { return dacida; }
            set { dacida = value; OnPropertyChanged("DACida"); }
        }

        /// <summary>
        /// DAComune holds the code and DAComuneDescrizione its text. They are separate fields, so
        /// setting the code leaves the description unchanged.
        /// </summary>
        private string dacomune;
        [LunghezzaMax(4)]
        public string DAComune
        {
            get { return dacomune; }
            set { dacomune = value; OnPropertyChanged("DAComune"); }
        }

        private string dacomunedescrizione;
        public string DAComuneDescrizione
        {
            get { return dacomunedescrizione; }
            set { dacomunedescrizione = value; OnPropertyChanged("DAComuneDescrizione"); }
        }

        private int? daprogressivo;
        public int? DAProgressivo
        {
            get { return daprogressivo; }
            set { daprogressivo = value; OnPropertyChanged("DAProgressivo"); }
        }

        /// <summary>
        /// DATipoDitta1 and DATipoDitta2 are two independent nullable ints. Nothing here orders or
        /// compares them.
        /// </summary>
        private int? datipoditta1;
        public int? DATipoDitta1
        {
            get { return datipoditta1; }
            set { datipoditta1 = value; OnPropertyChanged("DATipoDitta1"); }
        }

        private int? datipoditta2;
        public int? DATipoDitta2
        {
            get { return datipoditta2; }
            set { datipoditta2 = value; OnPropertyChanged("DATipoDitta2"); }
        }

        private bool? daswaccentramento;
        public bool? DAswAccentramento
        {
            get { return daswaccentramento; }
            set { daswaccentramento = value; OnPropertyChanged("DAswAccentramento"); }
        }

        /// <summary>
        /// Unlike the other sw-prefixed members, this switch is an int? rather than a bool?, so it
        /// can hold values beyond two states.
        /// </summary>
        private int? daswriallineamento;
        public int? DAswRiallineamento
        {
            get { return daswriallineamento; }
            set { daswriallineamento = value; OnPropertyChanged("DAswRiallineamento"); }
        }

        private string tipoposizione;
        [LunghezzaMax(1)]
        public string TipoPosizione
        {
            get { return tipoposizione; }
            set { tipoposizione = value; OnPropertyChanged("TipoPosizione"); }
        }

        /// <summary>
        /// CassaEdile here is typed Casseedili, whereas Aziendeappaltocommessa.CassaEdile is typed
        /// Aziendeenti. The two same-named properties hold different types.
        /// </summary>
        private Casseedili cassaedile;
        public Casseedili CassaEdile
        {
            get { return cassaedile; }
            set { cassaedile = value; OnPropertyChanged("CassaEdile"); }
        }

        private bool? swtfrtesoreria;
        public bool? swTfrTesoreria
        {
            get { return swtfrtesoreria; }
            set { swtfrtesoreria = value; OnPropertyChanged("swTfrTesoreria"); }
        }

        private string datiporegistro;
        [LunghezzaMax(1)]
        public string DATipoRegistro
        {
            get { return datiporegistro; }
            set { datiporegistro = value; OnPropertyChanged("DATipoRegistro"); }
        }

        /// <summary>
        /// The ship members are plain strings and switches, each with its own LunghezzaMax where
        /// present. None depends on another, so a partially filled set is accepted.
        /// </summary>
        private string denominazionenave;
        [LunghezzaMax(20)]
        public string DenominazioneNave
        {
            get { return denominazionenave; }
            set { denominazionenave = value; OnPropertyChanged("DenominazioneNave"); }
        }

        private string nriscrizionenave;
        [LunghezzaMax(20)]
        public string NrIscrizioneNave
        {
            get { return nriscrizionenave; }
            set { nriscrizionenave = value; OnPropertyChanged("NrIscrizioneNave"); }
        }

        private string classificazionenave;
        [LunghezzaMax(1)]
        public string ClassificazioneNave
        {
            get { return classificazionenave; }
            set { classificazionenave = value; OnPropertyChanged("ClassificazioneNave"); }
        }

        private string tiponave;
        [LunghezzaMax(2)]
        public string TipoNave
        {
            get { return tiponave; }
            set { tiponave = value; OnPropertyChanged("TipoNave"); }
        }

        private string numeroimonave;
        [LunghezzaMax(8)]
        public string NumeroImoNave
        {
            get { return numeroimonave; }
            set { numeroimonave = value; OnPropertyChanged("NumeroImoNave"); }
        }

        private string luogoiscrizionenave;
        [LunghezzaMax(3)]
        public string LuogoIscrizioneNave
        {
            get { return luogoiscrizionenave; }
            set { luogoiscrizionenave = value; OnPropertyChanged("LuogoIscrizioneNave"); }
        }

        private bool? swcinquetonnellatenave;
        public bool? swCinqueTonnellateNave
        {
            get { return swcinquetonnellatenave; }
            set { swcinquetonnellatenave = value; OnPropertyChanged("swCinqueTonnellateNave"); }
        }

        private bool? swinternazionalenave;
        public bool? swInternazionaleNave
        {
            get { return swinternazionalenave; }
            set { swinternazionalenave = value; OnPropertyChanged("swInternazionaleNave"); }
        }

        private bool? swrapportoaterra;
        public bool? swRapportoATerra
        {
            get { return swrapportoaterra; }
            set { swrapportoaterra = value; OnPropertyChanged("swRapportoATerra"); }
        }

        /// <summary>
        /// IdIbanCassaedile is a nullable id stored apart from the CassaEdile reference. Assigning
        /// one does not update the other.
        /// </summary>
        private int? idibancassaedile;
        public int? IdIbanCassaedile
        {
            get { return idibancassaedile; }
            set { idibancassaedile = value; OnPropertyChanged("IdIbanCassaedile"); }
        }

        private bool? swesclusioneanfdm;
        public bool? swEsclusioneAnfDm
        {
            get { return swesclusioneanfdm; }
            set { swesclusioneanfdm = value; OnPropertyChanged("swEsclusioneAnfDm"); }
        }

        /// <summary>
        /// Unlike most string members here, DATipoAgevolazione, Csc and CodAutorizzazione carry no
        /// LunghezzaMax tag.
        /// </summary>
        private string datipoagevolazione;
        public string DATipoAgevolazione
        {
            get { return datipoagevolazione; }
            set { datipoagevolazione = value; OnPropertyChanged("DATipoAgevolazione"); }
        }

        /// <summary>
        /// ContoExIpsema and CertificatoExIpsema are both strings tagged LunghezzaMax(5) and are
        /// set independently.
        /// </summary>
        private string contoexipsema;
        [LunghezzaMax(5)]
        public string ContoExIpsema
        {
            get { return contoexipsema; }
            set { contoexipsema = value; OnPropertyChanged("ContoExIpsema"); }
        }

        private string certificatoexipsema;
        [LunghezzaMax(5)]
        public string CertificatoExIpsema
        {
            get { return certificatoexipsema; }
            set { certificatoexipsema = value; OnPropertyChanged("CertificatoExIpsema"); }
        }

        private bool? swfondoresiduale;
        public bool? swFondoResiduale
        {
            get { return swfondoresiduale; }
            set { swfondoresiduale = value; OnPropertyChanged("swFondoResiduale"); }
        }

        private bool? swindicazioners;
        public bool? swIndicazioneRS
        {
            get { return swindicazioners; }
            set { swindicazioners = value; OnPropertyChanged("swIndicazioneRS"); }
        }

        /// <summary>
        /// byte? covers 0 to 255, so a two-digit value such as 99 fits with room to spare.
        /// </summary>
        private byte? dacodiceassociazione;
        [CifreIntere(2)]
        public byte? DACodiceAssociazione
        {
            get { return dacodiceassociazione; }
            set { dacodiceassociazione = value; OnPropertyChanged("DACodiceAssociazione"); }
        }

        private bool? swbloccaforza;
        public bool? swBloccaForza
        {
            get { return swbloccaforza; }
            set { swbloccaforza = value; OnPropertyChanged("swBloccaForza"); }
        }

        /// <summary>
        /// FondoSanitarioNazionaleImpiegati is the only decimal member of this class. The setter
        /// stores it as given, with no rounding here.
        /// </summary>
        private decimal? fondosanitarionazionaleimpiegati;
        public decimal? FondoSanitarioNazionaleImpiegati
        {
            get { return fondosanitarionazionaleimpiegati; }
            set { fondosanitarionazionaleimpiegati = value; OnPropertyChanged("FondoSanitarioNazionaleImpiegati"); }
        }

        private bool? swanfcigderoga;
        public bool? swANFCigDeroga
        {
            get { return swanfcigderoga; }
            set { swanfcigderoga = value; OnPropertyChanged("swANFCigDeroga"); }
        }

        private bool? swfondobilaterale;
        public bool? swFondoBilaterale
        {
            get { return swfondobilaterale; }
            set { swfondobilaterale = value; OnPropertyChanged("swFondoBilaterale"); }
        }

        private bool? swversamentocigs;
        public bool? swVersamentoCIGS
        {
            get { return swversamentocigs; }
            set { swversamentocigs = value; OnPropertyChanged("swVersamentoCIGS"); }
        }

        /// <summary>
        /// IdFondoSolidarietaINPS is a nullable id kept as a plain number, not as an object
        /// reference.
        /// </summary>
        private int? idfondosolidarietainps;
        public int? IdFondoSolidarietaINPS
        {
            get { return idfondosolidarietainps; }
            set { idfondosolidarietainps = value; OnPropertyChanged("IdFondoSolidarietaINPS"); }
        }

        private string csc;
        public string Csc
        {
            get { return csc; }
            set { csc = value; OnPropertyChanged("Csc"); }
        }

        private string codautorizzazione;
        public string CodAutorizzazione
        {
            get { return codautorizzazione; }
            set { codautorizzazione = value; OnPropertyChanged("CodAutorizzazione"); }
        }
    }
}
