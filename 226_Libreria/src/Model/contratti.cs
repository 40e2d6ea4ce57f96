/*
 * Record for one Codice within one settori. It holds DivisoreOrario, DivisoreGiornaliero,
 * OreSettimanali, leave amounts kept as both short Ore values and decimal Giorni values, four
 * nullable TimeSpan limits and several external code strings. Eleven child collections, from
 * livelli to elementicalcolo, hang from it. The constructor gives each collection an empty list,
 * so none of them starts as null.
 */
using System;

namespace Libreria.Model;

public class contratti
{
    public int Id { get; set; }

    /// <summary>
    /// Codice is an int here, while contratticnel and contrattiuniemens are keyed on string Codice
    /// values.
    /// </summary>
    public int Codice { get; set; }

    public string Descrizione { get; set; }

    public int IdSettore { get; set; }

    public Nullable<byte> NumeroMensilita { get; set; }

    public Nullable<decimal> DivisoreOrario { get; set; }

    public Nullable<decimal> DivisoreGiornaliero { get; set; }

    public Nullable<decimal> OreSettimanali { get; set; }

    /// <summary>
    /// Leave is held twice. OreFerie, OreExFestivita and OrePermessi are nullable shorts, so they
    /// take whole numbers only. GiorniFerie, GiorniExFestivita and GiorniPermessi below are
    /// nullable decimals, so they can hold fractions such as 0.5.
    /// </summary>
    public Nullable<short> OreFerie { get; set; }

    public Nullable<short> OreExFestivita { get; set; }

    public Nullable<short> OrePermessi { get; set; }

    public Nullable<decimal> GiorniFerie { get; set; }

    public Nullable<decimal> GiorniExFestivita { get; set; }

    public Nullable<decimal> GiorniPermessi { get; set; }

    public Nullable<bool> swEsclusione4Novembre { get; set; }

    public Nullable<bool> swRiproporzionamentoFerie { get; set; }

    /// <summary>
    /// swEdilizia is the only non-nullable flag in the class and defaults to false.
    /// swAutomatismoEdilizia and TipoEdilizia below are optional.
    /// </summary>
    public bool swEdilizia { get; set; }

    public Nullable<bool> swAutomatismoEdilizia { get; set; }

    public string TipoEdilizia { get; set; }

    public string Codiceccnl { get; set; }

    public string TipoEst { get; set; }

    public string CodiceInpdap { get; set; }

    /// <summary>
    /// These are nullable TimeSpan values, and null means unset. TimeSpan itself allows negative
    /// values and values above 24 hours, so the type alone does not restrict them to a single day.
    /// </summary>
    public Nullable<System.TimeSpan> OraInizioNotturno { get; set; }

    public Nullable<System.TimeSpan> OraFineNotturno { get; set; }

    public Nullable<System.TimeSpan> OraLimiteStraordinarioSabato { get; set; }

    public Nullable<System.TimeSpan> OraLimiteStraordinario { get; set; }

    public string CodiceUniemensRS { get; set; }

    public Nullable<System.DateTime> DataPubblicazione { get; set; }

    public Nullable<System.DateTime> DataAggiornamento { get; set; }

    public string CodiceUnilav { get; set; }

    public string CodiceCNEL { get; set; }

    public virtual settori settori { get; set; }
    public virtual System.Collections.Generic.List<livelli> livelli { get; set; }
    public virtual System.Collections.Generic.List<valoripaga> valoripaga { get; set; }
    public virtual System.Collections.Generic.List<rapportilavorovarianti> rapportilavorovarianti { get; set; }
    public virtual System.Collections.Generic.List<contrattimaggiorazioni> contrattimaggiorazioni { get; set; }
    public virtual System.Collections.Generic.List<apprendistato> apprendistato { get; set; }
    public virtual System.Collections.Generic.List<vocipaga> vocipaga { get; set; }
    public virtual System.Collections.Generic.List<vocipagaselezioni> vocipagaselezioni { get; set; }
    public virtual System.Collections.Generic.List<integrazioni> integrazioni { get; set; }
    public virtual System.Collections.Generic.List<aziendeattivitacontratti> aziendeattivitacontratti { get; set; }
    public virtual System.Collections.Generic.List<contrattiferie> contrattiferie { get; set; }
    public virtual System.Collections.Generic.List<elementicalcolo> elementicalcolo { get; set; }

    /// <summary>
    /// Each of the eleven lists starts empty, so a new object reports no livelli, vocipaga or other
    /// children until they are added.
    /// </summary>
    public contratti() {
        this.livelli = new System.Collections.Generic.List<livelli>();
        this.valoripaga = new System.Collections.Generic.List<valoripaga>();
        this.rapportilavorovarianti = new System.Collections.Generic.List<rapportilavorovarianti>();
        this.contrattimaggiorazioni = new System.Collections.Generic.List<contrattimaggiorazioni>();
        this.apprendistato = new System.Collections.Generic.List<apprendistato>();
        this.vocipaga = new System.Collections.Generic.List<vocipaga>();
        this.vocipagaselezioni = new System.Collections.Generic.List<vocipagaselezioni>();
        this.integrazioni = new System.Collections.Generic.List<integrazioni>();
        this.aziendeattivitacontratti = new System.Collections.Generic.List<aziendeattivitacontratti>();
        this.contrattiferie = new System.Collections.Generic.List<contrattiferie>();
        this.elementicalcolo = new System.Collections.Generic.List<elementicalcolo>();
    }
}
