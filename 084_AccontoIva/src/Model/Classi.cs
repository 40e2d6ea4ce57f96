/*
 * Defines plain data classes with no logic: the yearly settings of an activity and a tax entry.
 * CaricaAttivita and LeggiTributo fill them from database rows through
 * Libreria.GestioneDB.CopiaProprieta. Callers therefore get detached copies, and changing a
 * property here does not change the database row it came from.
 */
using System;

namespace AccontoIva.Model
{
    /// <summary>
    /// Yearly settings of one accounting activity, one row per activity and year (Anno); IdAttivita
    /// links it to bridator activity. CaricaAttivita fills these by property copy from the database
    /// rows.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; } 
        public string RegimeContabile { get; set; } 
        public string RegimeIVA { get; set; } 
        public string RegimeAgrario { get; set; } 
        /// <summary>
        /// Nullable flags and amounts let a setting that was never filled in stay null instead of
        /// reading as false or zero.
        /// </summary>
        public bool? swVentilazione { get; set; } 
        public decimal? ForfetizzazioneIVA { get; set; } 
        public decimal? ProRata { get; set; } 
        public bool? VersamentoIVTrimestre { get; set; } 
        public bool? swIvaSospensione { get; set; } 
        public decimal? PlafonAnnuo { get; set; } 
        public byte? TipoInvioTelematico { get; set; } 
        public string ModelloIvaAnnuale { get; set; } 
        public string ModelloRedditi { get; set; } 
        public bool? AperturaEffettuata { get; set; } 
        public bool? ChiusuraEffettuata { get; set; } 
        public decimal? AliquotaIRAP { get; set; } 
        public string IntraPeriodoAcquisti { get; set; } 
        public string IntraPeriodoVendite { get; set; } 
        public int? IdAnagraficaObbligato { get; set; } 
        public int? IdAnagraficaDelegato { get; set; } 
        public string PeriodicitaIva { get; set; } 
        public bool? ContabilitaPressoTerzi { get; set; } 
        public bool? PrimoAnnoContabilitaPressoTerzi { get; set; } 
        public bool? IntraPrimoAnno { get; set; } 
        public bool? IntraCessazioneVariazioneAttivita { get; set; } 
        public bool? IntraValoreAnnuoArrivi { get; set; } 
        public bool? IntraValoreAnnuoSpedizioni { get; set; } 
        public int? IntraSezioneDogana { get; set; } 
        public DateTime? UltimoBollato { get; set; }
    }

    /// <summary>
    /// Model copy of a tax entry row. LeggiTributo returns it with Id 0 and every property at its
    /// default value when no December row matches the year and code.
    /// </summary>
    public class Tributi
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// The provider only reads and writes entries whose month is 12.
        /// </summary>
        public int Mese { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public int? Ente { get; set; }
        public string SedeRegione { get; set; }
        public string Matricola { get; set; }
        /// <summary>
        /// For entries created by ScriviTributo this holds the year as text, e.g. "2024".
        /// </summary>
        public string PeriodoDa { get; set; }
        public string PeriodoA { get; set; }
        public string Provenienza { get; set; }
        public int? IdProvenienza { get; set; }
        public int? NumeroRata { get; set; }
        public int? NumeroRate { get; set; }
        /// <summary>
        /// Non-nullable amount; ScriviTributo stores the same value here, in the link row's Importo
        /// and in the payment-form record's Saldo.
        /// </summary>
        public decimal Importo { get; set; }
        public string TipoImporto { get; set; }
        /// <summary>
        /// ScriviTributo sets 20 here, the same number it gives the payment-form record it creates.
        /// </summary>
        public int? NumeroDelega { get; set; }
        public int? NumeroImmobili { get; set; }
        public bool? swRavvedimento { get; set; }
        public bool? swImmobiliVariati { get; set; }
        public bool? swAcconto { get; set; }
        public bool? swSaldo { get; set; }
        public decimal? DetrazioneAbitazione { get; set; }
        public decimal? Interessi { get; set; }

    }


}
