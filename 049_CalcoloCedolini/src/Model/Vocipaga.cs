/*
 * Represents one pay item with its settings and the two lists of calculation rows that belong to
 * it, as properties a form can bind to. Scalar properties follow one pattern of private field plus
 * notifying setter and hold no logic. CalcoliDatoBase and CalcoliMoltiplicatore hold
 * Vocipagacalcoli rows; they are auto-properties, start as null and are not created here. Nothing
 * in the class checks that a row's IdVoce matches this item's Id or that its Tipo fits the list it
 * sits in.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace CalcoloCedolini.Model
{
    /// <summary>
    /// Pay item record. Each setter stores the value and then raises a change notification under
    /// the property's own name. If a property is renamed, bridator string must change with it, or bound
    /// controls stop refreshing silently. Nullable fields let an unset value stay distinct from
    /// zero or false.
    /// </summary>
    public class Vocipaga : ZENRELORModel
    {
        /// <summary>
        /// The first three fields carry an explicit private modifier and the rest rely on the C#
        /// default; all of them are private either way.
        /// </summary>
        private Int32 id;
        /// <summary>
        /// IdContratto is nullable, so an item can exist with no contract number, unlike
        /// Vocipagaselezioni, whose IdContratto is a plain Int32 that reads 0 when unset.
        /// </summary>
        private Int32? idcontratto;
        /// <summary>
        /// Codice is a non-nullable Int16, so an item never given a code reads 0 and nothing above
        /// 32767 can be stored; VoceRichiamata has the same width but is nullable and can stay
        /// null.
        /// </summary>
        private Int16 codice;
        String descrizione;
        String tipo;
        String tipocompetenza;
        Int16? registro;
        String tipoanzianita;
        String quadrodm;
        String codicedm;
        Boolean? swesclusionestampa;
        Int16? vocerichiamata;
        Int16? tipoimponibilprinevane;
        Int16? percentualeimponibilprinevane;
        Boolean? swimponibile1;
        Boolean? swimponibile2;
        Boolean? swimponibile3;
        Boolean? swimponibile4;
        Boolean? swimponibile5;
        Boolean? swimponibile6;
        Int16? tipoimponibilefiscale;
        Int16? percentualeimponibilefiscale;
        Decimal? limitediaria;
        Boolean? swdetassazionepremi;
        Decimal? esenzionegiornaliera;
        Boolean? swretribuzioniaccessorieinpdap;
        Boolean? swimponibilemalattia;
        Boolean? swforzaturadisoccupazione;
        Int16? tipomoltiplicatore;
        String tipovoceautomatica;
        Int32? collegamentopresenze;
        Int32? collegamentoelemento;
        Int32? collegamentomaggiorazione;
        Decimal? percentualeretribuzione;
        String prospettocontabilesezione;
        Int16? prospettocontabilerigo;
        Boolean? prospettocontabilesottrazione;
        Boolean? swesclusionedm;
        Int32? idbancaore;
        String bancaoretipo;
        Decimal? percentualeaccantonamento;
        Decimal? collegamentooregiornaliere;
        String tiporetribuzioniaccessorie;
        Boolean? swbonuscarburante;
        Boolean? swfringebenefits;
        Boolean? swdetassazionemance;
        Boolean? swcompensosportivo;
        Boolean? swesclusioneesonerol2342021;

        /// <summary>
        /// Id is a non-nullable int, so a new item reads 0 until assigned; Vocipagacalcoli rows
        /// point back to an item only through their own IdVoce.
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public Int32? IdContratto
        {
            get { return idcontratto; }
            set { idcontratto = value; OnPropertyChanged("IdContratto"); }
        }

        public Int16 Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        /// <summary>
        /// Descrizione takes LunghezzaMax(30), the same bound as Vocipagaselezioni.Descrizione; the
        /// single-letter code strings below take LunghezzaMax(1), CodiceDm takes 4 and
        /// ProspettoContabileSezione takes 2.
        /// </summary>
        [LunghezzaMax(30)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [LunghezzaMax(1)]
        public String Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        [LunghezzaMax(1)]
        public String TipoCompetenza
        {
            get { return tipocompetenza; }
            set { tipocompetenza = value; OnPropertyChanged("TipoCompetenza"); }
        }

        public Int16? Registro
        {
            get { return registro; }
            set { registro = value; OnPropertyChanged("Registro"); }
        }

        [LunghezzaMax(1)]
        public String TipoAnzianita
        {
            get { return tipoanzianita; }
            set { tipoanzianita = value; OnPropertyChanged("TipoAnzianita"); }
        }
        [LunghezzaMax(1)]
        public String QuadroDm
        {
            get { return quadrodm; }
            set { quadrodm = value; OnPropertyChanged("QuadroDm"); }
        }

        [LunghezzaMax(4)]
        public String CodiceDm
        {
            get { return codicedm; }
            set { codicedm = value; OnPropertyChanged("CodiceDm"); }
        }

        public Boolean? swEsclusioneStampa
        {
            get { return swesclusionestampa; }
            set { swesclusionestampa = value; OnPropertyChanged("swEsclusioneStampa"); }
        }
        public Int16? VoceRichiamata
        {
            get { return vocerichiamata; }
            set { vocerichiamata = value; OnPropertyChanged("VoceRichiamata"); }
        }
        /// <summary>
        /// The TipoImponibilprineVane pair and the TipoImponibileFiscale pair are Int16?
        /// type-and-percentage pairs; each half is set and announced on its own, so nothing keeps a
        /// percentage from being set while its type is null.
        /// </summary>
        public Int16? TipoImponibilprineVane
        {
            get { return tipoimponibilprinevane; }
            set { tipoimponibilprinevane = value; OnPropertyChanged("TipoImponibilprineVane"); }
        }
        public Int16? PercentualeImponibilprineVane
        {
            get { return percentualeimponibilprinevane; }
            set { percentualeimponibilprinevane = value; OnPropertyChanged("PercentualeImponibilprineVane"); }
        }

        /// <summary>
        /// The six numbered swImponibile flags are independent Boolean? values; each setter
        /// announces only its own name, so a view bound to all six refreshes them one at a time.
        /// </summary>
        public Boolean? swImponibile1
        {
            get { return swimponibile1; }
            set { swimponibile1 = value; OnPropertyChanged("swImponibile1"); }
        }

        public Boolean? swImponibile2
        {
            get { return swimponibile2; }
            set { swimponibile2 = value; OnPropertyChanged("swImponibile2"); }
        }

        public Boolean? swImponibile3
        {
            get { return swimponibile3; }
            set { swimponibile3 = value; OnPropertyChanged("swImponibile3"); }
        }

        public Boolean? swImponibile4
        {
            get { return swimponibile4; }
            set { swimponibile4 = value; OnPropertyChanged("swImponibile4"); }
        }

        public Boolean? swImponibile5
        {
            get { return swimponibile5; }
            set { swimponibile5 = value; OnPropertyChanged("swImponibile5"); }
        }

        public Boolean? swImponibile6
        {
            get { return swimponibile6; }
            set { swimponibile6 = value; OnPropertyChanged("swImponibile6"); }
        }

        public Int16? TipoImponibileFiscale
        {
            get { return tipoimponibilefiscale; }
            set { tipoimponibilefiscale = value; OnPropertyChanged("TipoImponibileFiscale"); }
        }

        public Int16? PercentualeImponibileFiscale
        {
            get { return percentualeimponibilefiscale; }
            set { percentualeimponibilefiscale = value; OnPropertyChanged("PercentualeImponibileFiscale"); }
        }

        /// <summary>
        /// LimiteDiaria and EsenzioneGiornaliera carry CifreIntere(2) with CifreDecimali(2), while
        /// PercentualeRetribuzione carries CifreIntere(3) with CifreDecimali(2), so the percentage
        /// is declared one integer digit wider than the two daily amounts.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? LimiteDiaria
        {
            get { return limitediaria; }
            set { limitediaria = value; OnPropertyChanged("LimiteDiaria"); }
        }

        public Boolean? swDetassazionePremi
        {
            get { return swdetassazionepremi; }
            set { swdetassazionepremi = value; OnPropertyChanged("swDetassazionePremi"); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public Decimal? EsenzioneGiornaliera
        {
            get { return esenzionegiornaliera; }
            set { esenzionegiornaliera = value; OnPropertyChanged("EsenzioneGiornaliera"); }
        }

        public Boolean? swRetribuzioniAccessorieInpdap
        {
            get { return swretribuzioniaccessorieinpdap; }
            set { swretribuzioniaccessorieinpdap = value; OnPropertyChanged("swRetribuzioniAccessorieInpdap"); }
        }
        public Boolean? swImponibileMalattia
        {
            get { return swimponibilemalattia; }
            set { swimponibilemalattia = value; OnPropertyChanged("swImponibileMalattia"); }
        }
        public Boolean? swForzaturaDisoccupazione
        {
            get { return swforzaturadisoccupazione; }
            set { swforzaturadisoccupazione = value; OnPropertyChanged("swForzaturaDisoccupazione"); }
        }

        /// <summary>
        /// TipoMoltiplicatore is an Int16? code that the class never relates to
        /// CalcoliMoltiplicatore, so a value here and the contents of that list can disagree.
        /// </summary>
        public Int16? TipoMoltiplicatore
        {
            get { return tipomoltiplicatore; }
            set { tipomoltiplicatore = value; OnPropertyChanged("TipoMoltiplicatore"); }
        }

        [LunghezzaMax(1)]
        public String TipoVoceAutomatica
        {
            get { return tipovoceautomatica; }
            set { tipovoceautomatica = value; OnPropertyChanged("TipoVoceAutomatica"); }
        }

        /// <summary>
        /// The three Collegamento members are Int32? numbers only; the class holds no object behind
        /// them and does no lookup of what they refer to.
        /// </summary>
        public Int32? CollegamentoPresenze
        {
            get { return collegamentopresenze; }
            set { collegamentopresenze = value; OnPropertyChanged("CollegamentoPresenze"); }
        }
        public Int32? CollegamentoElemento
        {
            get { return collegamentoelemento; }
            set { collegamentoelemento = value; OnPropertyChanged("CollegamentoElemento"); }
        }
        public Int32? CollegamentoMaggiorazione
        {
            get { return collegamentomaggiorazione; }
            set { collegamentomaggiorazione = value; OnPropertyChanged("CollegamentoMaggiorazione"); }
        }


        [CifreIntere(3)]
        [CifreDecimali(2)]
        public Decimal? PercentualeRetribuzione
        {
            get { return percentualeretribuzione; }
            set { percentualeretribuzione = value; OnPropertyChanged("PercentualeRetribuzione"); }
        }

        [LunghezzaMax(2)]
        public String ProspettoContabileSezione
        {
            get { return prospettocontabilesezione; }
            set { prospettocontabilesezione = value; OnPropertyChanged("ProspettoContabileSezione"); }
        }

        /// <summary>
        /// ProspettoContabileSezione, ProspettoContabileRigo and ProspettoContabileSottrazione are
        /// three separate nullable values, with no check that they are set together.
        /// </summary>
        public Int16? ProspettoContabileRigo
        {
            get { return prospettocontabilerigo; }
            set { prospettocontabilerigo = value; OnPropertyChanged("ProspettoContabileRigo"); }
        }

        public Boolean? ProspettoContabileSottrazione
        {
            get { return prospettocontabilesottrazione; }
            set { prospettocontabilesottrazione = value; OnPropertyChanged("ProspettoContabileSottrazione"); }
        }

        public Boolean? swEsclusioneDm
        {
            get { return swesclusionedm; }
            set { swesclusionedm = value; OnPropertyChanged("swEsclusioneDm"); }
        }

        /// <summary>
        /// IdBancaOre is Int32? and BancaOreTipo a one-character string; either may be null
        /// independently of the other.
        /// </summary>
        public Int32? IdBancaOre
        {
            get { return idbancaore; }
            set { idbancaore = value; OnPropertyChanged("IdBancaOre"); }
        }
        [LunghezzaMax(1)]
        public String BancaOreTipo
        {
            get { return bancaoretipo; }
            set { bancaoretipo = value; OnPropertyChanged("BancaOreTipo"); }
        }

        /// <summary>
        /// PercentualeAccantonamento and CollegamentoOreGiornaliere are the only Decimal? members
        /// here without CifreIntere or CifreDecimali, so they carry no declared digit limits.
        /// </summary>
        public Decimal? PercentualeAccantonamento
        {
            get { return percentualeaccantonamento; }
            set { percentualeaccantonamento = value; OnPropertyChanged("PercentualeAccantonamento"); }
        }

        public Decimal? CollegamentoOreGiornaliere
        {
            get { return collegamentooregiornaliere; }
            set { collegamentooregiornaliere = value; OnPropertyChanged("CollegamentoOreGiornaliere"); }
        }

        [LunghezzaMax(1)]
        public String TipoRetribuzioniAccessorie
        {
            get { return tiporetribuzioniaccessorie; }
            set { tiporetribuzioniaccessorie = value; OnPropertyChanged("TipoRetribuzioniAccessorie"); }
        }

        public Boolean? swBonusCarburante
        {
            get { return swbonuscarburante; }
            set { swbonuscarburante = value; OnPropertyChanged("swBonusCarburante"); }
        }
        public Boolean? swFringeBenefits
        {
            get { return swfringebenefits; }
            set { swfringebenefits = value; OnPropertyChanged("swFringeBenefits"); }
        }
        public Boolean? swDetassazioneMance
        {
            get { return swdetassazionemance; }
            set { swdetassazionemance = value; OnPropertyChanged("swDetassazioneMance"); }
        }
        public Boolean? swCompensoSportivo
        {
            get { return swcompensosportivo; }
            set { swcompensosportivo = value; OnPropertyChanged("swCompensoSportivo"); }
        }
        public Boolean? swEsclusioneEsoneroL2342021
        {
            get { return swesclusioneesonerol2342021; }
            set { swesclusioneesonerol2342021 = value; OnPropertyChanged("swEsclusioneEsoneroL2342021"); }
        }

        /// <summary>
        /// Assigning either list raises no notification, unlike every other property here, so a
        /// bound view is not told about the new list; later adds and removes are reported by the
        /// ObservableCollection itself.
        /// </summary>
        public ObservableCollection<Vocipagacalcoli> CalcoliDatoBase { get; set; }
        /// <summary>
        /// Both lists hold the same Vocipagacalcoli type, and the class does not sort rows between
        /// them by their Tipo, so which list a row lands in depends wholly on the code that fills
        /// them.
        /// </summary>
        public ObservableCollection<Vocipagacalcoli> CalcoliMoltiplicatore { get; set; }
    }
}
