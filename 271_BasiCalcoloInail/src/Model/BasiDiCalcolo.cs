/*
 * Gives the shape a JSON bases file is read into, with Root holding one entry per company and
 * year. Each entry pairs an adjustment list (Regolazione) with an instalment list (Rata), and each
 * pair shares one element type. The entry also holds the premiums paid in advance. A key missing
 * from the file leaves its property at its default: null for lists and nullable amounts, 0 for
 * numbers.
 */
using System;
using System.Collections.Generic;

namespace BasiCalcoloInail.Model
{
    /// <summary>
    /// The INAIL calculation bases file in JSON: one entry a company (tax code, year) with its
    /// employees' rates for the adjustment and the instalment, the self-employed persons' pay and
    /// premiums, the association contributions and the premiums paid in advance.
    /// </summary>
    public class Root
    {
        public List<BasiDiCalcolo> BasiDiCalcolo { get; set; }
    }

    public class BasiDiCalcolo
    {
        public string CodiceFiscale { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// PremioDipendentiRata uses the same element type, and AnnoRegolazione and AnnoRata are
        /// both present in each element.
        /// </summary>
        public List<PremioDipendenti> PremioDipendentiRegolazione { get; set; }
        public List<PremioDipendenti> PremioDipendentiRata { get; set; }
        public List<PremioSoggettiAutonomi> PremioSoggettiAutonomiRegolazione { get; set; }
        public List<PremioSoggettiAutonomi> PremioSoggettiAutonomiRata { get; set; }
        public List<PremioContributiAssociativi> PremioContributiAssociativiRegolazione { get; set; }
        public List<PremioContributiAssociativi> PremioContributiAssociativiRata { get; set; }
        public List<PremioRataAnticipata> PremioRataAnticipata { get; set; }
    }

    public class PremioDipendenti
    {
        /// <summary>
        /// CodicePAT identifies the position in the employee, self-employed and contribution
        /// elements, but PremioRataAnticipata has no such field.
        /// </summary>
        public int CodicePAT { get; set; }
        public string CodiceVoce { get; set; }
        public int AnnoRegolazione { get; set; }
        public int AnnoRata { get; set; }
        public decimal TassoApplicatoInfortuni { get; set; }
    }

    public class PremioSoggettiAutonomi
    {
        public int CodicePAT { get; set; }
        public string CodiceFiscaleAssicurato { get; set; }
        public string CodiceVoce { get; set; }
        public int AnnoRegolazione { get; set; }
        public int AnnoRata { get; set; }
        /// <summary>
        /// Non-nullable, so a missing date reads as DateTime.MinValue rather than null.
        /// </summary>
        public DateTime DataInizioValidita { get; set; }
        public DateTime DataFineValidita { get; set; }
        public decimal RetribuzioniConvenzionali { get; set; }
        public decimal PremioDelPeriodo { get; set; }
    }

    public class PremioContributiAssociativi
    {
        public int CodicePAT { get; set; }
        public string SiglaContributoAssociativo { get; set; }
        public string DescrizioneContributo { get; set; }
        public int CodicePerF24 { get; set; }
        public int CodiceEsazioneContributo { get; set; }
        /// <summary>
        /// Aliquota and RatAliquota are plain decimals and read 0 when missing, while the four
        /// amounts below are nullable, so a missing value stays distinct from zero.
        /// </summary>
        public decimal Aliquota { get; set; }
        public decimal RatAliquota { get; set; }
        public decimal? ImportoMinimo { get; set; }
        public decimal? ImportoMassimo { get; set; }
        public decimal? QuotaFissa { get; set; }
        public decimal? TotaleImportoPagato { get; set; }
    }

    public class PremioRataAnticipata
    {
        public string TipoPolizza { get; set; }
        /// <summary>
        /// Has no company position or year of its own, so it applies to the whole entry that
        /// contains it.
        /// </summary>
        public decimal ImportoTotaleAnticipato { get; set; }
    }
}
