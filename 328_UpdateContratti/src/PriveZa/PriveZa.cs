/*
 * Plain property classes with no logic beyond two constructors that stamp CreateDate. CcnlDto is
 * the aggregate: it holds one list per kind of child record, and the element type of every one of
 * those lists carries an IdRinnovo string, the same field that identifies a RinnovoDto. Rows of
 * any list can therefore be grouped under their renewal by matching that field. Most values are
 * strings that callers must parse; decimals, nullable types and DateTime appear only where
 * declared. The Dom* classes are mostly Key/Descrizione pairs.
 */
using System;
using System.Collections.Generic;

namespace PriveZa
{
    /// <summary>
    /// Short form of an agreement, carrying only bridator code and description.
    /// </summary>
    public class CcnlSmallDto
    {
        public string CodCont { get; set; }

        public string Descrizione { get; set; }
    }

    public class CcnlDto
    {
        /// <summary>
        /// DateTime.Now gives local clock time, not UTC. Property assignments made after
        /// construction, such as an object initializer, replace this default.
        /// </summary>
        public CcnlDto()
        {
            CreateDate = DateTime.Now;
        }
        public string Id { get; set; }

        public string CodCont { get; set; }

        public string Descrizione { get; set; }

        public string CodEsterno { get; set; }

        public string IdContrib { get; set; }

        public string IdComp { get; set; }

        public DateTime CreateDate { get; set; }

        /// <summary>
        /// None of the list properties has an initializer, so each stays null until assigned, and
        /// code that walks them must check for null first.
        /// </summary>
        public IList<LivelloDto> Livelli { get; set; }

        public IList<RinnovoDto> Rinnovi { get; set; }

        public IList<LivelliApprDto> LivelliAppr { get; set; }

        public IList<DivisoriDto> Divisori { get; set; }

        public IList<ScattiDto> Scatti { get; set; }

        public IList<AliquoteDto> Aliquote { get; set; }

        public IList<ImportiDto> Importi { get; set; }

        public IList<RetribuzioniDto> Retribuzioni { get; set; }

        public IList<ValenzaDto> Valenza { get; set; }

        public IList<ValenzaUnaTantumDto> ValenzaUnaTantum { get; set; }

        public IList<UnaTantumDto> UnaTantum { get; set; }

        public IList<UnaTantumApprendistaDto> UnaTantumApprendisti { get; set; }

        public IList<RetribuzioneApprendistaDto> RetribuzioniApprendisti { get; set; }

        public IList<FerieDto> Ferie { get; set; }

        public IList<MaggiorazioneDto> Maggiorazioni { get; set; }

        public IList<StraordinarioDto> Straordinari { get; set; }

        public IList<TurnoDto> Turni { get; set; }

        public IList<TredicesimaDto> Tredicesime { get; set; }

    }
    /// <summary>
    /// NumeroScatti and Valore are strings here, unlike the decimal Valore of ImportiDto, so
    /// numeric use needs parsing by the caller.
    /// </summary>
    public class AliquoteDto
    {
        public string IdRinnovo { get; set; }

        public string IdScatti { get; set; }

        public string NumeroScatti { get; set; }

        public string Valore { get; set; }
    }
    /// <summary>
    /// The three Div*Alt values use the same Giorn/Orario/Settimanale naming as the Div* fields of
    /// RinnovoDto, kept per IdRinnovo and IdDiv.
    /// </summary>
    public class DivisoriDto
    {
        public string IdRinnovo { get; set; }
        public string IdDiv { get; set; }
        public string DivSettimanaleAlt { get; set; }
        public string DivOrarioAlt { get; set; }
        public string DivGiornAlt { get; set; }
    }
    public class FerieDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string CodQualifica { get; set; }
        public string IdAnz { get; set; }
        public string IdFerie { get; set; }
        public string ValFerie { get; set; }
    }
    public class ImportiDto
    {
        public string IdRinnovo { get; set; }
        public string IdScatti { get; set; }
        public string IdLiv { get; set; }
        /// <summary>
        /// A non-nullable decimal defaults to 0, so an unset value cannot be told apart from an
        /// explicit zero.
        /// </summary>
        public decimal Valore { get; set; }
    }
    public class LivelliApprDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string IdTipoApp { get; set; }
        public string IdApp { get; set; }
        public string Descr { get; set; }
        public string DalMese { get; set; }
        public string AlMese { get; set; }
        public string NMesi { get; set; }
        public string PercentualeCalc { get; set; }
        public string IdApCliente { get; set; }
        public string CodQualifica { get; set; }
        public string CodGruppo { get; set; }
    }
    public class LivelloDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string Descr { get; set; }
    }
    public class MaggiorazioneDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string CodQualifica { get; set; }
        public string IdAnz { get; set; }
        public string IdMagg { get; set; }
        public string ValMagg { get; set; }
    }
    /// <summary>
    /// Keyed like RetribuzioniDto but with IdTipoApp and IdApp in place of CodQualifica, and with
    /// Valore as a string instead of a decimal.
    /// </summary>
    public class RetribuzioneApprendistaDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string IdTipoApp { get; set; }
        public string IdApp { get; set; }
        public string CodVoce { get; set; }
        public string IdVal { get; set; }
        public string IdDataC { get; set; }
        public string Valore { get; set; }
        public string ForzaOrdinamento { get; set; }
    }
    public class RetribuzioniDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string CodQualifica { get; set; }
        public string CodVoce { get; set; }
        public string IdVal { get; set; }
        public string IdDataC { get; set; }
        /// <summary>
        /// Valore defaults to 0 when unset, while ValoreAumento and MensDiff are nullable, so for
        /// them null means absent and stays distinct from zero.
        /// </summary>
        public decimal Valore { get; set; }
        public decimal? ValoreAumento { get; set; }
        public string ForzaOrdinamento { get; set; }
        public string OreMese { get; set; }
        public int? MensDiff { get; set; }
    }
    /// <summary>
    /// One renewal of the agreement. Apart from Data, bridator dates come as strings that the caller
    /// must parse.
    /// </summary>
    public class RinnovoDto
    {
        public string IdRinnovo { get; set; }
        public string DescRinnovo { get; set; }
        /// <summary>
        /// Data is a non-nullable DateTime, so an unset value reads as DateTime.MinValue rather
        /// than null.
        /// </summary>
        public DateTime Data { get; set; }
        /// <summary>
        /// DataFrom and DataTo are free strings; nothing here fixes their format or checks that
        /// DataFrom precedes DataTo.
        /// </summary>
        public string DataFrom { get; set; }
        public string DataTo { get; set; }
        public string DivGiornaliero { get; set; }
        public string DivOrario { get; set; }
        public string DivSettimanale { get; set; }
        public string AggiornatoAl { get; set; }
        public string UtAccordoDe { get; set; }
        public string UtLavoratoriInForzaIl { get; set; }
        public string UtVacanzaCcnlDal { get; set; }
        public string UtVacanzaCcnlAl { get; set; }
        public string MensilitaNumero { get; set; }
    }
    public class ScattiDto
    {
        public string IdRinnovo { get; set; }
        public string IdScatti { get; set; }
        public string DipSenzaScattoIl { get; set; }
        public string NumeroMassimo { get; set; }
        public string FrequenzaAnni { get; set; }
        public string RicalcoloPrecedenti { get; set; }
        public string CalcoloInPercentuale { get; set; }
        public string DataValenza { get; set; }
    }
    public class StraordinarioDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string CodQualifica { get; set; }
        public string IdAnz { get; set; }
        public string IdStraord { get; set; }
        public string ValStraord { get; set; }
    }
    public class TredicesimaDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string ValTre { get; set; }
    }
    public class TurnoDto
    {
        public string IdRinnovo { get; set; }
        public string IdTurno { get; set; }
        public string IdLiv { get; set; }
        public string CodQualifica { get; set; }
        public string IdAnz { get; set; }
        public string Rol { get; set; }
        public string ExFest { get; set; }
    }
    /// <summary>
    /// Same fields as UnaTantumDto plus IdTipoApp and IdApp, and like it holds both ValoreOrd and
    /// ValoreSep as strings.
    /// </summary>
    public class UnaTantumApprendistaDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string IdTipoApp { get; set; }
        public string IdApp { get; set; }
        public string IdTranche { get; set; }
        public string ValoreOrd { get; set; }
        public string ValoreSep { get; set; }
    }
    public class UnaTantumDto
    {
        public string IdRinnovo { get; set; }
        public string IdLiv { get; set; }
        public string IdTranche { get; set; }
        public string ValoreOrd { get; set; }
        public string ValoreSep { get; set; }
    }
    /// <summary>
    /// IdVal has the same name as the IdVal field of RetribuzioniDto and
    /// RetribuzioneApprendistaDto, so a DataVal can be matched to those rows within the same
    /// IdRinnovo.
    /// </summary>
    public class ValenzaDto
    {
        public string IdRinnovo { get; set; }
        public string DataVal { get; set; }
        public string IdVal { get; set; }
    }
    /// <summary>
    /// IdTranche has the same name as the field in UnaTantumDto and UnaTantumApprendistaDto, so a
    /// DataTranche can be matched to their tranche rows.
    /// </summary>
    public class ValenzaUnaTantumDto
    {
        public string IdRinnovo { get; set; }
        public string IdTranche { get; set; }
        public string DataTranche { get; set; }
    }

    public class AddizionaleDto
    {
        /// <summary>
        /// As in CcnlDto, CreateDate starts at local DateTime.Now and is replaced by any later
        /// assignment.
        /// </summary>
        public AddizionaleDto()
        {
            CreateDate = DateTime.Now;
        }
        public string Id { get; set; }

        public DateTime CreateDate { get; set; }

        public string CodLocalita { get; set; }

        public string DeliberaDel { get; set; }

        public string DeliberaNumero { get; set; }

        public string ValidoDal { get; set; }

        /// <summary>
        /// AnnoCompetenza is an int and reads 0 when never set.
        /// </summary>
        public int AnnoCompetenza { get; set; }

        public string IdCausale { get; set; }

        /// <summary>
        /// ImponibileDa and ImponibileA are a decimal pair; nothing here checks that ImponibileDa
        /// is less than or equal to ImponibileA.
        /// </summary>
        public decimal ImponibileDa { get; set; }

        public decimal ImponibileA { get; set; }

        public decimal Valore { get; set; }

    }
    /// <summary>
    /// Holds a year and a province code; AnnoCompetenza has the same name and int type as the field
    /// on AddizionaleDto.
    /// </summary>
    public class RequestAddizionaliByProvinciaDto
    {

        public int AnnoCompetenza { get; set; }

        public string CodiceProvincia { get; set; }

    }
    /// <summary>
    /// Key/Descrizione pair with no other members; the same shape repeats for most Dom* classes
    /// below.
    /// </summary>
    public class DomStraordinarioDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomTipoApprendistatoDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }

        /// <summary>
        /// Defaults to false when the value is never assigned.
        /// </summary>
        public bool Professionalizzante { get; set; }
    }
    public class DomMaggiorazioneDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomElementoRetributivoDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomQualificaDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomAnzianitaDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomFerieDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomTurnoDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomCodiceInpsDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomCausaliDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    /// <summary>
    /// Unlike the other Dom* classes it has no Key field. Codlocalita and CodPrecedente are both
    /// plain strings, and Soppresso defaults to false.
    /// </summary>
    public class DomLocalitaDto
    {
        public string Codlocalita { get; set; }

        public string CodPrecedente { get; set; }

        public string NomeLocalita { get; set; }

        public string Cistat { get; set; }

        public string Provincia { get; set; }

        public bool Soppresso { get; set; }
    }
    /// <summary>
    /// There is no constructor, so CreateDate stays DateTime.MinValue unless assigned, unlike
    /// CcnlDto and AddizionaleDto.
    /// </summary>
    public class ContribuzioneInpsDto
    {

        public DateTime CreateDate { get; set; }

        public string CodContrib { get; set; }

        public string IdAli { get; set; }

        public string Covip { get; set; }

        public string ValidoDal { get; set; }

        public string ValidoAl { get; set; }

        public string TipAzienda { get; set; }

        public string Tinps { get; set; }
        /// <summary>
        /// CodQualifica1 to CodQualifica3 are three separate string slots rather than a list, so a
        /// fourth value has no place.
        /// </summary>
        public string CodQualifica1 { get; set; }

        public string CodQualifica2 { get; set; }

        public string CodQualifica3 { get; set; }

        public string TipLav { get; set; }

        public string MaxContr { get; set; }

        public string RetAnnuiDa { get; set; }

        public string RetAnnuiA { get; set; }

        /// <summary>
        /// ValConAz, ValConDip and ValConTot are independent decimals; nothing here requires
        /// ValConTot to equal the sum of the other two.
        /// </summary>
        public decimal ValConAz { get; set; }

        public decimal ValConDip { get; set; }

        public decimal ValConTot { get; set; }

        /// <summary>
        /// ValAssoluto is a string, so any yes/no or numeric reading of it is left to the caller.
        /// </summary>
        public string ValAssoluto { get; set; }
    }
    public class DomAliquoteDto
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    /// <summary>
    /// Key/Descrizione pair like the Dom*Dto classes, without the Dto suffix, as are the next three
    /// classes.
    /// </summary>
    public class DomAzienda
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomContributo
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomProvincia
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }
    public class DomRegione
    {
        public string Key { get; set; }

        public string Descrizione { get; set; }
    }

    /// <summary>
    /// There is no CreateDate or constructor here. ValidoDal is a string the caller must parse.
    /// </summary>
    public class CassaEdileDto
    {
        public string Id { get; set; }

        public string Regione { get; set; }

        public string Provincia { get; set; }

        public string ValidoDal { get; set; }

        public string CodContrib { get; set; }

        public string TipAzienda { get; set; }

        /// <summary>
        /// ValDitta and ValDipendente are nullable, so a missing amount stays null instead of
        /// becoming 0.
        /// </summary>
        public decimal? ValDitta { get; set; }

        public decimal? ValDipendente { get; set; }

    }

    public class RequestRinnoviDto
    {
        /// <summary>
        /// Both values are non-nullable DateTime and read DateTime.MinValue when unset; nothing
        /// here checks that DataIn precedes DateOut.
        /// </summary>
        public DateTime DataIn { get; set; }

        public DateTime DateOut { get; set; }
    }
}
