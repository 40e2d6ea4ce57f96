/*
 * Describes one dated version of an employment relationship's terms, running from Decorrenza to an
 * optional DataFine. It holds contract, qualification, level, working-time, apprentice,
 * collaborator, agricultural and building fields. The constructor fills all seven list properties
 * with empty lists, so a fresh instance can take children straight away, while single references
 * such as contratti or livelli start null. Each Id field sits beside a reference to a related
 * object, but nothing here keeps a key and its reference in agreement, so code that changes one
 * must also change the other. Nullable<T> and T? are used side by side and mean the same type.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class rapportilavorovarianti
    {
        /// <summary>
        /// One list is created for each collection property, but a setter can still replace any of
        /// them with null later.
        /// </summary>
        public rapportilavorovarianti()
        {
            this.valoripaga = new List<Libreria.Model.valoripaga>();
            this.cedolini = new List<Libreria.Model.cedolini>();
            this.rapportipelrelixnti = new List<Libreria.Model.rapportipelrelixnti>();
            this.datiedililavoratore = new List<Libreria.Model.datiedililavoratore>();
            this.giorniagricoli = new List<Libreria.Model.giorniagricoli>();
            this.cedolininumerazioni = new List<Libreria.Model.cedolininumerazioni>();
            this.rapportilavoroinfoagg = new List<Libreria.Model.rapportilavoroinfoagg>();
        }
        public int Id { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int IdAziendeAttivita { get; set; }
        /// <summary>
        /// Decorrenza is required and defaults to DateTime.MinValue. DataFine is nullable, and null
        /// leaves this version without an end date.
        /// </summary>
        public System.DateTime Decorrenza { get; set; }
        public Nullable<System.DateTime> DataFine { get; set; }
        /// <summary>
        /// IdContratto and IdQualifica are required ints, while IdLivello and the ids after it are
        /// nullable, so a version can omit a level but not a contract or qualification.
        /// </summary>
        public int IdContratto { get; set; }
        public int IdQualifica { get; set; }
        public int? IdLivello { get; set; }
        public string CodiceEnte { get; set; }
        public Nullable<int> IdPosizioneInail { get; set; }
        public string Mansioni { get; set; }
        public Nullable<int> IdCentroCosto { get; set; }
        public Nullable<decimal> OrePartTime { get; set; }
        public Nullable<short> OreContrattuali { get; set; }
        public Nullable<decimal> OreSettimanali { get; set; }
        public Nullable<int> RateoAggiuntivo { get; set; }
        public Nullable<int> IdIntegrazione { get; set; }
        public Nullable<int> IdStrutturaVoci { get; set; }
        public Nullable<int> IdApprendistato { get; set; }
        public Nullable<short> MesiApprendistatoPrecedenti { get; set; }
        public string TipoRetribuzione { get; set; }
        public string QualificaUnilav { get; set; }
        public string TipologiaUnilav { get; set; }
        public string CodiceLuogoLavoro { get; set; }
        public string IndirizzoLavoro { get; set; }
        public string CategoriaIscrizioneUnimare { get; set; }
        public string StipulaUnimare { get; set; }
        public Nullable<bool> VerbaleUnimare { get; set; }
        public string LuogoIscrizioneUnimare { get; set; }
        public string TipoOrarioSettimanale { get; set; }
        public Nullable<int> GiornoRiposo { get; set; }
        public Nullable<bool> swFestivitaLavorative { get; set; }
        /// <summary>
        /// The seven fields from OreLunedi to OreDomenica are each nullable, so any total taken
        /// over them must decide how to treat null. For example, with 8 in five of them and the
        /// other two null, counting null as 0 gives 40.
        /// </summary>
        public Nullable<decimal> OreLunedi { get; set; }
        public Nullable<decimal> OreMartedi { get; set; }
        public Nullable<decimal> OreMercoledi { get; set; }
        public Nullable<decimal> OreGiovedi { get; set; }
        public Nullable<decimal> OreVenerdi { get; set; }
        public Nullable<decimal> OreSabato { get; set; }
        public Nullable<decimal> OreDomenica { get; set; }
        /// <summary>
        /// DecorrenzaScatti, DataProssimoScatto and NumeroScattiMaturati are stored side by side,
        /// and the class does not compute any one of them from the others.
        /// </summary>
        public Nullable<System.DateTime> DecorrenzaScatti { get; set; }
        public Nullable<System.DateTime> DataProssimoScatto { get; set; }
        public Nullable<int> NumeroScattiMaturati { get; set; }
        public string TipoParttimeUniemens { get; set; }
        public Nullable<decimal> CompensoAnnualeCollaboratori { get; set; }
        public Nullable<decimal> RateoCompensoCollaboratori { get; set; }
        public string TipoCompensoCollaboratori { get; set; }
        public string TipoMinimaleCollaboratori { get; set; }
        public Nullable<int> MeseInizioCompensoCollaboratori { get; set; }
        public string TipoRapportoCollaboratoriUniemens { get; set; }
        public string TipoAttivitaCollaboratoriUniemens { get; set; }
        public string AltraAssicurazioneCollaboratori { get; set; }
        /// <summary>
        /// GiornatePrevisteAgricoli is followed by twelve monthly fields, from
        /// GiornateGennaioAgricoli to GiornateDicembreAgricoli, all nullable ints. No rule here
        /// makes the monthly values add up to it.
        /// </summary>
        public Nullable<int> GiornatePrevisteAgricoli { get; set; }
        public Nullable<int> GiornateGennaioAgricoli { get; set; }
        public Nullable<int> GiornateFebbraioAgricoli { get; set; }
        public Nullable<int> GiornateMarzoAgricoli { get; set; }
        public Nullable<int> GiornateAprileAgricoli { get; set; }
        public Nullable<int> GiornateMaggioAgricoli { get; set; }
        public Nullable<int> GiornateGiugnoAgricoli { get; set; }
        public Nullable<int> GiornateLuglioAgricoli { get; set; }
        public Nullable<int> GiornateAgostoAgricoli { get; set; }
        public Nullable<int> GiornateSettembreAgricoli { get; set; }
        public Nullable<int> GiornateOttobreAgricoli { get; set; }
        public Nullable<int> GiornateNovembreAgricoli { get; set; }
        public Nullable<int> GiornateDicembreAgricoli { get; set; }
        public string MansioneEdile { get; set; }
        public string QualificaEdile { get; set; }
        public Nullable<int> IdContrattiFerie { get; set; }
        public Nullable<bool> swEsenzioneCuafDomestici { get; set; }
        public Nullable<decimal> PercentualeMinimaleCollaboratori { get; set; }
        public Nullable<bool> swRiduzioneApprendista { get; set; }
        public string TipoApprendistato { get; set; }
        public string TipoContrattoAgricoli { get; set; }
        /// <summary>
        /// CategoriaContrattualeAgricoli and AreaAgricoli are nullable bytes, so their values are
        /// limited to 0-255 or null.
        /// </summary>
        public Nullable<byte> CategoriaContrattualeAgricoli { get; set; }
        public Nullable<byte> AreaAgricoli { get; set; }
        public string LivelloAgricoli { get; set; }
        public Nullable<int> IdCommessa { get; set; }
        public string CP2011 { get; set; }
        public string TipoAgevolazioneApprendistato { get; set; }
        public Nullable<bool> swFondoMinatori { get; set; }
        public string TipologiaLavorazione { get; set; }
        public Nullable<int> IdContrattiPermessi { get; set; }
        public Nullable<decimal> MinimaleContrattuale { get; set; }
        /// <summary>
        /// DataUltimaModifica is only a stored value, and nothing in this class updates it when
        /// other properties change.
        /// </summary>
        public Nullable<System.DateTime> DataUltimaModifica { get; set; }
        public Nullable<decimal> AumentoIntegrazione { get; set; }
        public string CPUnimare { get; set; }
        public Nullable<bool> swSoloPresenza { get; set; }
        public string CodCalamitaCollaboratoriUniemens { get; set; }
        public string CodiceLivelloApprendistaUnilav { get; set; }
        public string Note { get; set; }
        public string CP2021 { get; set; }
        public string TipologiaLavoroAgricoli { get; set; }
        /// <summary>
        /// This reference and the single references after it are not set by the constructor, so
        /// they stay null until someone assigns them.
        /// </summary>
        public virtual rapportilavoro rapportilavoro { get; set; }
        public virtual aziendeattivita aziendeattivita { get; set; }
        public virtual contratti contratti { get; set; }
        public virtual qualifiche qualifiche { get; set; }
        public virtual livelli livelli { get; set; }
        public virtual aziendeinailposizioni aziendeinailposizioni { get; set; }
        public virtual List<valoripaga> valoripaga { get; set; }
        public virtual centricosto centricosto { get; set; }
        public virtual integrazioni integrazioni { get; set; }
        public virtual List<cedolini> cedolini { get; set; }
        public virtual List<rapportipelrelixnti> rapportipelrelixnti { get; set; }
        public virtual List<datiedililavoratore> datiedililavoratore { get; set; }
        public virtual List<giorniagricoli> giorniagricoli { get; set; }
        public virtual vocipagaselezioni vocipagaselezioni { get; set; }
        public virtual apprendistato apprendistato { get; set; }
        /// <summary>
        /// Two references of type contrattiferie are told apart by suffixes matching
        /// IdContrattiFerie and IdContrattiPermessi, so both can be set on the same version at
        /// once.
        /// </summary>
        public virtual contrattiferie contrattiferie_IdContrattiFerie { get; set; }
        public virtual List<cedolininumerazioni> cedolininumerazioni { get; set; }
        public virtual aziendeappaltocommessa aziendeappaltocommessa { get; set; }
        public virtual contrattiferie contrattiferie_IdContrattiPermessi { get; set; }
        public virtual List<rapportilavoroinfoagg> rapportilavoroinfoagg { get; set; }
    }
}
