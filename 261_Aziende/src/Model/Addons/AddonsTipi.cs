// The UniEmens types that the classes of this folder name and no file held. No code reads
// their members: the elements are plain classes; each choice enum holds the element names of
// its choice; the attributes are enums, Elimina with its one value S. TipoListaPosPA holds one
// member only so that the serializer can map it (it is written only when
// TipoListaPosPASpecified is set, which no code does); RecMensileBC is reached by no file.
namespace Aziende.Model.Addons
{
    /// <summary>
    /// Empty classes like this carry no data. XmlSerializer writes a non-null instance as an empty
    /// element and ignores the element's child content on reading.
    /// </summary>
    public class ANF { }
    public class ASOCredApprovata { }
    public class AgevolazioneType { }
    public class AltrePartiteACredito { }
    public class AltrePartiteADebito { }
    public class AltriImportiAConguaglio { }
    public class AltriImportiDovuti_Z2 { }
    public class AziendaTFR { }
    public class Brano { }
    public class CIGStraord { }
    public class CIGinDeroga { }
    public class CalGiorn2011Mese2011 { }
    public class CodCertificazione { }
    public class CodiceCessazione { }
    public class CodiceEventoCIG { }
    /// <summary>
    /// S is the only member and has value 0, so a field of this type defaults to S. The same holds
    /// for the other Elimina enums.
    /// </summary>
    public enum CollaboratoreElimina { S }
    public class CongCIGOACredito { }
    public class CongCIGOADebito { }
    public class ConguaglioImponibile { }
    public class ContrattoRS { }
    public class ContrattoRiallineamento { }
    public class ContribAtipica { }
    public class ContribSindAnno { }
    public class ContributoType { }
    public class Conv { }
    public class D0_DenunciaIndividualeDatiPrevComplCodTipoIscrFondoPrevCompl { }
    public class D0_DenunciaIndividualeDatiPrevComplSilenzioAssenso { }
    public enum D0_DenunciaIndividualeElimina { S }
    public class DatiParticolariFondiSpeciali { }
    public class DatiQuadraturaRetrContr { }
    public class DatiRetributivi { }
    public class Dazieri { }
    public enum DenunciaAziendaleElimina { S }
    public class DenunciaAziendaleTrattQuotaLav { }
    public class DenunciaIndividualeCittadinanza { }
    public enum DenunciaIndividualeElimina { S }
    public class DestinazioneTFRSceltaDestSceltaPrevComplTipoQuotaPrevCompl { }
    public class DestinazioneTFRSceltaDestSceltaQUIR { }
    public class DestinazioneTFRSceltaDestSceltaTFRFondoTesoreria { }
    public class DidPresenzaDid { }
    public class DifferenzeAccredito { }
    public class DirittiCompensoDiritti { }
    public class DispIntermittenti { }
    public class DispSomministrati { }
    public class E0_PeriodoNelMeseAltroEnteVersante { }
    public class E1_FondoPensioneCompl { }
    public class Esattoriali { }
    public class ExIPOST { }
    public class F1_Ammortamento { }
    public class FondiAnte95 { }
    public class FondoFS { }
    public class FondoSol { }
    public class FormaGiuridica { }
    public class FormazCIG { }
    public class GAS { }
    public class GestioneTFR { }
    public class Gestioni { }
    public class Giorno { }
    public class IdentEventoCIG { }
    public class IndVolo50PerCento { }
    public class InquadramentoLavMP { }
    public class InquadramentoLavPAAltraAmministrazione { }
    public class InquadramentoLavPAOrarioSettimanalePersScolastico { }
    public class InquadramentoLavPAPartTimePA { }
    public class InquadramentoLavPARegimeFineServizio { }
    public class InquadramentoLavPATipoImpiego { }
    /// <summary>
    /// GiorniUtili is 0 and SettimaneUtili is 1, following the declaration order.
    /// </summary>
    public enum ItemChoiceType4 { GiorniUtili, SettimaneUtili }
    /// <summary>
    /// ItemChoiceType8 declares the same members in the same order, so the two share underlying
    /// values. They are still distinct types with no implicit conversion between them.
    /// </summary>
    public enum ItemChoiceType7 { GiorniFascia, RetribuzionePrecedente }
    public enum ItemChoiceType8 { GiorniFascia, RetribuzionePrecedente }
    public class LavDomicilio { }
    /// <summary>
    /// NonIndicato has value 0, so it is also the default of a field of this type.
    /// </summary>
    public enum ListaPosPATipoListaPosPA { NonIndicato }
    public class PagDirettoDetrazCarichiFam { }
    public class PagDirettoDetrazLavDip { }
    public class PartitaImponibileTipoImp { }
    public class Portuali { }
    public class PosAgri { }
    public class PosSportSpet { }
    public class Preavviso { }
    public class PreavvisoMesePrecedente { }
    public class PremioRis { }
    public class PrestazBancari { }
    public class PrevMarinara { }
    /// <summary>
    /// Has no members, so its default value 0 has no name, and ToString gives "0".
    /// </summary>
    public enum RecMensileBCAnno { }
    public class RecuperoPrestFondiSol { }
    public class RegimePost95 { }
    public class Settimana { }
    public class TipoContribuzioneEstero { }
    public class TipoCoperturaCIG { }
    public class TipoPaga { }
    public class V1_PeriodoPrecedente { }
}
