/*
 * Holds one employee's time card for one period as a flat set of settable properties, with no
 * methods or logic of its own. A header of employer and employee fields comes first, then 31 day
 * blocks, then two hour totals and two groups of 15 numbered total slots. Code outside the class
 * fills and reads every value, reaching each day or slot by a name built from a fixed prefix and a
 * two-digit number. Nothing here checks that days, slots and totals agree, so keeping them
 * consistent is up to the code that fills them.
 */
using System;

namespace GPStampaCartellino.Model
{
    /// <summary>
    /// Flat record for one employee's time card over one period. Each day of the month has bridator own
    /// block of properties, named with a two-digit suffix from 01 to 31, and each period total has
    /// bridator own slot from 01 to 15. Every day block has the same 22 properties in the same order.
    /// Keep the 31 blocks identical when adding or renaming a field, or some days will lack it.
    /// </summary>
    public class CartellinoTampone
    {
        /// <summary>
        /// An int, so an unset value reads as 0, not null. Since 0 is both the default and a
        /// possible value, a reader can't tell from this property alone whether it was ever set.
        /// </summary>
        public int IdRapportoLavoro { get; set; }
        /// <summary>
        /// From here to CodiceFiscale the properties form the employer-side group. As nullable
        /// strings each stays null until set, so any formatter or layout reading them has to handle
        /// null.
        /// </summary>
        public string? RagionprineVaneAzienda { get; set; }
        public string? Indirizzo { get; set; }
        public string? Localita { get; set; }
        public string? NumeroPosizione { get; set; }
        public string? CodiceFiscale { get; set; }
        /// <summary>
        /// Periodo is free text and nothing here parses it. The day blocks run from 01 to 31
        /// regardless of its value, so nothing in this class stops a card from holding day 31 data
        /// for a 30-day month.
        /// </summary>
        public string? Periodo { get; set; }
        /// <summary>
        /// From here to DataLicenziamento the properties describe the employee.
        /// CodiceFiscaleDipendente below is separate from the employer-side CodiceFiscale above,
        /// and a mapping that swaps the two puts the wrong code on the card.
        /// </summary>
        public string? RagionprineVaneDipendente { get; set; }
        /// <summary>
        /// As an int, Matricola keeps no leading zeros. CodiceDipendente is a string and keeps
        /// whatever text it is given, so the two can differ in form even when they refer to the
        /// same number.
        /// </summary>
        public int Matricola { get; set; }
        public string? CodiceDipendente { get; set; }
        public string? DescrizioneCentroCosto { get; set; }
        public string? Mansioni { get; set; }
        public string? CodiceFiscaleDipendente { get; set; }
        public string? Livello { get; set; }
        /// <summary>
        /// Not nullable, so an unset DataAssunzione reads as DateTime.MinValue rather than null. A
        /// layout that prints it without checking will show that minimum value.
        /// </summary>
        public DateTime DataAssunzione { get; set; }
        /// <summary>
        /// Nullable, unlike DataAssunzione: null means no value was given, and readers must check
        /// HasValue before using it.
        /// </summary>
        public DateTime? DataLicenziamento { get; set; }

        /// <summary>
        /// First day block. Giorno and swDomenica attach the two-digit day directly to the name
        /// (Giorno01, swDomenica01). The other 20 properties put an underscore first (Entrata1_01).
        /// Code that builds a name from a day number must use the matching form: for day 9,
        /// "Giorno" + "09" and "Entrata1_" + "09". Giorno is a string, not a date.
        /// </summary>
        public string? Giorno01 { get; set; }
        /// <summary>
        /// Entry and exit times are plain strings. No format is enforced and nothing parses them
        /// here, so an empty string, a null and a malformed time are all accepted.
        /// </summary>
        public string? Entrata1_01 { get; set; }
        public string? Uscita1_01 { get; set; }
        /// <summary>
        /// A day holds at most two Entrata/Uscita pairs, matched only by index: Entrata2 goes with
        /// Uscita2. A third entry and exit on the same day has no property to go in.
        /// </summary>
        public string? Entrata2_01 { get; set; }
        public string? Uscita2_01 { get; set; }
        /// <summary>
        /// Daily hours are strings, while TotaleOrdinarie and TotaleStraordinarie are decimal?.
        /// Building a total means turning each daily string into a number, and the code doing that
        /// decides what a null, empty or non-numeric value counts as.
        /// </summary>
        public string? OreOrdinarie_01 { get; set; }
        public string? OreStraordinarie_01 { get; set; }
        /// <summary>
        /// Up to three absence codes per day. Each code is paired with bridator quantity only by the
        /// shared index: CodiceGiustificativo1 goes with QuantitaGiustificativo1, and so on. Move
        /// or clear a code and bridator quantity together.
        /// </summary>
        public string? CodiceGiustificativo1_01 { get; set; }
        /// <summary>
        /// Quantities are strings here but decimal? in the period total slots. Folding a day's
        /// quantity into a slot therefore needs the string parsed first, and the folding code
        /// decides how to treat a null or empty one.
        /// </summary>
        public string? QuantitaGiustificativo1_01 { get; set; }
        public string? CodiceGiustificativo2_01 { get; set; }
        public string? QuantitaGiustificativo2_01 { get; set; }
        public string? CodiceGiustificativo3_01 { get; set; }
        public string? QuantitaGiustificativo3_01 { get; set; }
        /// <summary>
        /// Maggiorazione entries come in four code/quantity pairs per day, one more than the three
        /// absence pairs above. A loop over a day's slots has to run to 4 here and to 3 for
        /// CodiceGiustificativo, or the last pair is skipped or a missing name is sought.
        /// </summary>
        public string? CodiceMaggiorazione1_01 { get; set; }
        public string? QuantitaMaggiorazione1_01 { get; set; }
        public string? CodiceMaggiorazione2_01 { get; set; }
        public string? QuantitaMaggiorazione2_01 { get; set; }
        public string? CodiceMaggiorazione3_01 { get; set; }
        public string? QuantitaMaggiorazione3_01 { get; set; }
        public string? CodiceMaggiorazione4_01 { get; set; }
        public string? QuantitaMaggiorazione4_01 { get; set; }
        /// <summary>
        /// A plain bool, so it reads false until set. An unset flag and one deliberately set to
        /// false look the same.
        /// </summary>
        public bool swDomenica01 { get; set; }

        /// <summary>
        /// Second day block, with the same 22 properties as day 01 under the suffix 02. In
        /// declaration order the header takes 16 properties, so day n's Giorno is property 16 + 22
        /// × (n − 1) + 1: 17 for day 01 and 39 here.
        /// </summary>
        public string? Giorno02 { get; set; }
        public string? Entrata1_02 { get; set; }
        public string? Uscita1_02 { get; set; }
        public string? Entrata2_02 { get; set; }
        public string? Uscita2_02 { get; set; }
        public string? OreOrdinarie_02 { get; set; }
        public string? OreStraordinarie_02 { get; set; }
        public string? CodiceGiustificativo1_02 { get; set; }
        public string? QuantitaGiustificativo1_02 { get; set; }
        public string? CodiceGiustificativo2_02 { get; set; }
        public string? QuantitaGiustificativo2_02 { get; set; }
        public string? CodiceGiustificativo3_02 { get; set; }
        public string? QuantitaGiustificativo3_02 { get; set; }
        public string? CodiceMaggiorazione1_02 { get; set; }
        public string? QuantitaMaggiorazione1_02 { get; set; }
        public string? CodiceMaggiorazione2_02 { get; set; }
        public string? QuantitaMaggiorazione2_02 { get; set; }
        public string? CodiceMaggiorazione3_02 { get; set; }
        public string? QuantitaMaggiorazione3_02 { get; set; }
        public string? CodiceMaggiorazione4_02 { get; set; }
        public string? QuantitaMaggiorazione4_02 { get; set; }
        public bool swDomenica02 { get; set; }

        /// <summary>
        /// Days are separate properties, not array entries, so a loop over days can't index them
        /// directly. Each value is reached by name, which for day 3 means the suffix "03", as in
        /// Giorno03 and OreOrdinarie_03.
        /// </summary>
        public string? Giorno03 { get; set; }
        public string? Entrata1_03 { get; set; }
        public string? Uscita1_03 { get; set; }
        public string? Entrata2_03 { get; set; }
        public string? Uscita2_03 { get; set; }
        public string? OreOrdinarie_03 { get; set; }
        public string? OreStraordinarie_03 { get; set; }
        public string? CodiceGiustificativo1_03 { get; set; }
        public string? QuantitaGiustificativo1_03 { get; set; }
        public string? CodiceGiustificativo2_03 { get; set; }
        public string? QuantitaGiustificativo2_03 { get; set; }
        public string? CodiceGiustificativo3_03 { get; set; }
        public string? QuantitaGiustificativo3_03 { get; set; }
        public string? CodiceMaggiorazione1_03 { get; set; }
        public string? QuantitaMaggiorazione1_03 { get; set; }
        public string? CodiceMaggiorazione2_03 { get; set; }
        public string? QuantitaMaggiorazione2_03 { get; set; }
        public string? CodiceMaggiorazione3_03 { get; set; }
        public string? QuantitaMaggiorazione3_03 { get; set; }
        public string? CodiceMaggiorazione4_03 { get; set; }
        public string? QuantitaMaggiorazione4_03 { get; set; }
        public bool swDomenica03 { get; set; }

        /// <summary>
        /// Each block holds 21 nullable strings and one bool. An unfilled block reads as 21 nulls
        /// with swDomenica false, which is also how a day with nothing recorded looks, so the class
        /// can't distinguish the two.
        /// </summary>
        public string? Giorno04 { get; set; }
        public string? Entrata1_04 { get; set; }
        public string? Uscita1_04 { get; set; }
        public string? Entrata2_04 { get; set; }
        public string? Uscita2_04 { get; set; }
        public string? OreOrdinarie_04 { get; set; }
        public string? OreStraordinarie_04 { get; set; }
        public string? CodiceGiustificativo1_04 { get; set; }
        public string? QuantitaGiustificativo1_04 { get; set; }
        public string? CodiceGiustificativo2_04 { get; set; }
        public string? QuantitaGiustificativo2_04 { get; set; }
        public string? CodiceGiustificativo3_04 { get; set; }
        public string? QuantitaGiustificativo3_04 { get; set; }
        public string? CodiceMaggiorazione1_04 { get; set; }
        public string? QuantitaMaggiorazione1_04 { get; set; }
        public string? CodiceMaggiorazione2_04 { get; set; }
        public string? QuantitaMaggiorazione2_04 { get; set; }
        public string? CodiceMaggiorazione3_04 { get; set; }
        public string? QuantitaMaggiorazione3_04 { get; set; }
        public string? CodiceMaggiorazione4_04 { get; set; }
        public string? QuantitaMaggiorazione4_04 { get; set; }
        public bool swDomenica04 { get; set; }

        /// <summary>
        /// swDomenica05 is not computed from Giorno05 or Periodo. Each flag is set on its own, so
        /// code that writes Giorno without setting the matching swDomenica leaves the flag false.
        /// </summary>
        public string? Giorno05 { get; set; }
        public string? Entrata1_05 { get; set; }
        public string? Uscita1_05 { get; set; }
        public string? Entrata2_05 { get; set; }
        public string? Uscita2_05 { get; set; }
        public string? OreOrdinarie_05 { get; set; }
        public string? OreStraordinarie_05 { get; set; }
        public string? CodiceGiustificativo1_05 { get; set; }
        public string? QuantitaGiustificativo1_05 { get; set; }
        public string? CodiceGiustificativo2_05 { get; set; }
        public string? QuantitaGiustificativo2_05 { get; set; }
        public string? CodiceGiustificativo3_05 { get; set; }
        public string? QuantitaGiustificativo3_05 { get; set; }
        public string? CodiceMaggiorazione1_05 { get; set; }
        public string? QuantitaMaggiorazione1_05 { get; set; }
        public string? CodiceMaggiorazione2_05 { get; set; }
        public string? QuantitaMaggiorazione2_05 { get; set; }
        public string? CodiceMaggiorazione3_05 { get; set; }
        public string? QuantitaMaggiorazione3_05 { get; set; }
        public string? CodiceMaggiorazione4_05 { get; set; }
        public string? QuantitaMaggiorazione4_05 { get; set; }
        public bool swDomenica05 { get; set; }

        /// <summary>
        /// By the end of this block, six days allow up to 6 × 3 = 18 absence entries and 6 × 4 = 24
        /// maggiorazione entries. If every code were distinct, either group would already exceed
        /// its 15 total slots.
        /// </summary>
        public string? Giorno06 { get; set; }
        public string? Entrata1_06 { get; set; }
        public string? Uscita1_06 { get; set; }
        public string? Entrata2_06 { get; set; }
        public string? Uscita2_06 { get; set; }
        public string? OreOrdinarie_06 { get; set; }
        public string? OreStraordinarie_06 { get; set; }
        public string? CodiceGiustificativo1_06 { get; set; }
        public string? QuantitaGiustificativo1_06 { get; set; }
        public string? CodiceGiustificativo2_06 { get; set; }
        public string? QuantitaGiustificativo2_06 { get; set; }
        public string? CodiceGiustificativo3_06 { get; set; }
        public string? QuantitaGiustificativo3_06 { get; set; }
        public string? CodiceMaggiorazione1_06 { get; set; }
        public string? QuantitaMaggiorazione1_06 { get; set; }
        public string? CodiceMaggiorazione2_06 { get; set; }
        public string? QuantitaMaggiorazione2_06 { get; set; }
        public string? CodiceMaggiorazione3_06 { get; set; }
        public string? QuantitaMaggiorazione3_06 { get; set; }
        public string? CodiceMaggiorazione4_06 { get; set; }
        public string? QuantitaMaggiorazione4_06 { get; set; }
        public bool swDomenica06 { get; set; }

        /// <summary>
        /// Seven blocks give 7 × 22 = 154 day properties. Each day's pairs stand alone: no property
        /// links Uscita2_07 to Entrata1_08.
        /// </summary>
        public string? Giorno07 { get; set; }
        public string? Entrata1_07 { get; set; }
        public string? Uscita1_07 { get; set; }
        public string? Entrata2_07 { get; set; }
        public string? Uscita2_07 { get; set; }
        public string? OreOrdinarie_07 { get; set; }
        public string? OreStraordinarie_07 { get; set; }
        public string? CodiceGiustificativo1_07 { get; set; }
        public string? QuantitaGiustificativo1_07 { get; set; }
        public string? CodiceGiustificativo2_07 { get; set; }
        public string? QuantitaGiustificativo2_07 { get; set; }
        public string? CodiceGiustificativo3_07 { get; set; }
        public string? QuantitaGiustificativo3_07 { get; set; }
        public string? CodiceMaggiorazione1_07 { get; set; }
        public string? QuantitaMaggiorazione1_07 { get; set; }
        public string? CodiceMaggiorazione2_07 { get; set; }
        public string? QuantitaMaggiorazione2_07 { get; set; }
        public string? CodiceMaggiorazione3_07 { get; set; }
        public string? QuantitaMaggiorazione3_07 { get; set; }
        public string? CodiceMaggiorazione4_07 { get; set; }
        public string? QuantitaMaggiorazione4_07 { get; set; }
        public bool swDomenica07 { get; set; }

        /// <summary>
        /// The two-digit suffix means day 8 is "08", not "8". A name built from the unpadded
        /// number, such as Entrata1_8, matches no property.
        /// </summary>
        public string? Giorno08 { get; set; }
        public string? Entrata1_08 { get; set; }
        public string? Uscita1_08 { get; set; }
        public string? Entrata2_08 { get; set; }
        public string? Uscita2_08 { get; set; }
        public string? OreOrdinarie_08 { get; set; }
        public string? OreStraordinarie_08 { get; set; }
        public string? CodiceGiustificativo1_08 { get; set; }
        public string? QuantitaGiustificativo1_08 { get; set; }
        public string? CodiceGiustificativo2_08 { get; set; }
        public string? QuantitaGiustificativo2_08 { get; set; }
        public string? CodiceGiustificativo3_08 { get; set; }
        public string? QuantitaGiustificativo3_08 { get; set; }
        public string? CodiceMaggiorazione1_08 { get; set; }
        public string? QuantitaMaggiorazione1_08 { get; set; }
        public string? CodiceMaggiorazione2_08 { get; set; }
        public string? QuantitaMaggiorazione2_08 { get; set; }
        public string? CodiceMaggiorazione3_08 { get; set; }
        public string? QuantitaMaggiorazione3_08 { get; set; }
        public string? CodiceMaggiorazione4_08 { get; set; }
        public string? QuantitaMaggiorazione4_08 { get; set; }
        public bool swDomenica08 { get; set; }

        /// <summary>
        /// Last single-digit day. From day 10 on, the suffix is the number itself, so padding with
        /// a leading zero only changes days 1 to 9.
        /// </summary>
        public string? Giorno09 { get; set; }
        public string? Entrata1_09 { get; set; }
        public string? Uscita1_09 { get; set; }
        public string? Entrata2_09 { get; set; }
        public string? Uscita2_09 { get; set; }
        public string? OreOrdinarie_09 { get; set; }
        public string? OreStraordinarie_09 { get; set; }
        public string? CodiceGiustificativo1_09 { get; set; }
        public string? QuantitaGiustificativo1_09 { get; set; }
        public string? CodiceGiustificativo2_09 { get; set; }
        public string? QuantitaGiustificativo2_09 { get; set; }
        public string? CodiceGiustificativo3_09 { get; set; }
        public string? QuantitaGiustificativo3_09 { get; set; }
        public string? CodiceMaggiorazione1_09 { get; set; }
        public string? QuantitaMaggiorazione1_09 { get; set; }
        public string? CodiceMaggiorazione2_09 { get; set; }
        public string? QuantitaMaggiorazione2_09 { get; set; }
        public string? CodiceMaggiorazione3_09 { get; set; }
        public string? QuantitaMaggiorazione3_09 { get; set; }
        public string? CodiceMaggiorazione4_09 { get; set; }
        public string? QuantitaMaggiorazione4_09 { get; set; }
        public bool swDomenica09 { get; set; }

        /// <summary>
        /// Within each block the order is fixed: Giorno, two Entrata/Uscita pairs, OreOrdinarie and
        /// OreStraordinarie, three absence pairs, four maggiorazione pairs, then swDomenica.
        /// Giorno10 is property 16 + 22 × 9 + 1 = 215 in declaration order.
        /// </summary>
        public string? Giorno10 { get; set; }
        public string? Entrata1_10 { get; set; }
        public string? Uscita1_10 { get; set; }
        public string? Entrata2_10 { get; set; }
        public string? Uscita2_10 { get; set; }
        public string? OreOrdinarie_10 { get; set; }
        public string? OreStraordinarie_10 { get; set; }
        public string? CodiceGiustificativo1_10 { get; set; }
        public string? QuantitaGiustificativo1_10 { get; set; }
        public string? CodiceGiustificativo2_10 { get; set; }
        public string? QuantitaGiustificativo2_10 { get; set; }
        public string? CodiceGiustificativo3_10 { get; set; }
        public string? QuantitaGiustificativo3_10 { get; set; }
        public string? CodiceMaggiorazione1_10 { get; set; }
        public string? QuantitaMaggiorazione1_10 { get; set; }
        public string? CodiceMaggiorazione2_10 { get; set; }
        public string? QuantitaMaggiorazione2_10 { get; set; }
        public string? CodiceMaggiorazione3_10 { get; set; }
        public string? QuantitaMaggiorazione3_10 { get; set; }
        public string? CodiceMaggiorazione4_10 { get; set; }
        public string? QuantitaMaggiorazione4_10 { get; set; }
        public bool swDomenica10 { get; set; }

        /// <summary>
        /// The class keeps no link between daily hours and the totals. If OreOrdinarie_11 changes
        /// after TotaleOrdinarie has been set, the total stays as it was until the filling code
        /// recomputes it.
        /// </summary>
        public string? Giorno11 { get; set; }
        public string? Entrata1_11 { get; set; }
        public string? Uscita1_11 { get; set; }
        public string? Entrata2_11 { get; set; }
        public string? Uscita2_11 { get; set; }
        public string? OreOrdinarie_11 { get; set; }
        public string? OreStraordinarie_11 { get; set; }
        public string? CodiceGiustificativo1_11 { get; set; }
        public string? QuantitaGiustificativo1_11 { get; set; }
        public string? CodiceGiustificativo2_11 { get; set; }
        public string? QuantitaGiustificativo2_11 { get; set; }
        public string? CodiceGiustificativo3_11 { get; set; }
        public string? QuantitaGiustificativo3_11 { get; set; }
        public string? CodiceMaggiorazione1_11 { get; set; }
        public string? QuantitaMaggiorazione1_11 { get; set; }
        public string? CodiceMaggiorazione2_11 { get; set; }
        public string? QuantitaMaggiorazione2_11 { get; set; }
        public string? CodiceMaggiorazione3_11 { get; set; }
        public string? QuantitaMaggiorazione3_11 { get; set; }
        public string? CodiceMaggiorazione4_11 { get; set; }
        public string? QuantitaMaggiorazione4_11 { get; set; }
        public bool swDomenica11 { get; set; }

        /// <summary>
        /// The position of a code within a day (1, 2 or 3) is not a total slot number. The same
        /// code can sit in slot 1 on one day and slot 3 on another, and both must add into the
        /// single total slot that holds that code.
        /// </summary>
        public string? Giorno12 { get; set; }
        public string? Entrata1_12 { get; set; }
        public string? Uscita1_12 { get; set; }
        public string? Entrata2_12 { get; set; }
        public string? Uscita2_12 { get; set; }
        public string? OreOrdinarie_12 { get; set; }
        public string? OreStraordinarie_12 { get; set; }
        public string? CodiceGiustificativo1_12 { get; set; }
        public string? QuantitaGiustificativo1_12 { get; set; }
        public string? CodiceGiustificativo2_12 { get; set; }
        public string? QuantitaGiustificativo2_12 { get; set; }
        public string? CodiceGiustificativo3_12 { get; set; }
        public string? QuantitaGiustificativo3_12 { get; set; }
        public string? CodiceMaggiorazione1_12 { get; set; }
        public string? QuantitaMaggiorazione1_12 { get; set; }
        public string? CodiceMaggiorazione2_12 { get; set; }
        public string? QuantitaMaggiorazione2_12 { get; set; }
        public string? CodiceMaggiorazione3_12 { get; set; }
        public string? QuantitaMaggiorazione3_12 { get; set; }
        public string? CodiceMaggiorazione4_12 { get; set; }
        public string? QuantitaMaggiorazione4_12 { get; set; }
        public bool swDomenica12 { get; set; }

        /// <summary>
        /// Nothing here limits how long a time, code or quantity string may be. Any width limit on
        /// the printed card has to be enforced by the code that fills or lays out this block.
        /// </summary>
        public string? Giorno13 { get; set; }
        public string? Entrata1_13 { get; set; }
        public string? Uscita1_13 { get; set; }
        public string? Entrata2_13 { get; set; }
        public string? Uscita2_13 { get; set; }
        public string? OreOrdinarie_13 { get; set; }
        public string? OreStraordinarie_13 { get; set; }
        public string? CodiceGiustificativo1_13 { get; set; }
        public string? QuantitaGiustificativo1_13 { get; set; }
        public string? CodiceGiustificativo2_13 { get; set; }
        public string? QuantitaGiustificativo2_13 { get; set; }
        public string? CodiceGiustificativo3_13 { get; set; }
        public string? QuantitaGiustificativo3_13 { get; set; }
        public string? CodiceMaggiorazione1_13 { get; set; }
        public string? QuantitaMaggiorazione1_13 { get; set; }
        public string? CodiceMaggiorazione2_13 { get; set; }
        public string? QuantitaMaggiorazione2_13 { get; set; }
        public string? CodiceMaggiorazione3_13 { get; set; }
        public string? QuantitaMaggiorazione3_13 { get; set; }
        public string? CodiceMaggiorazione4_13 { get; set; }
        public string? QuantitaMaggiorazione4_13 { get; set; }
        public bool swDomenica13 { get; set; }

        /// <summary>
        /// Two weeks of blocks: 14 × 22 = 308 day properties. Counting the 16-property header,
        /// swDomenica14 is property 324 in declaration order.
        /// </summary>
        public string? Giorno14 { get; set; }
        public string? Entrata1_14 { get; set; }
        public string? Uscita1_14 { get; set; }
        public string? Entrata2_14 { get; set; }
        public string? Uscita2_14 { get; set; }
        public string? OreOrdinarie_14 { get; set; }
        public string? OreStraordinarie_14 { get; set; }
        public string? CodiceGiustificativo1_14 { get; set; }
        public string? QuantitaGiustificativo1_14 { get; set; }
        public string? CodiceGiustificativo2_14 { get; set; }
        public string? QuantitaGiustificativo2_14 { get; set; }
        public string? CodiceGiustificativo3_14 { get; set; }
        public string? QuantitaGiustificativo3_14 { get; set; }
        public string? CodiceMaggiorazione1_14 { get; set; }
        public string? QuantitaMaggiorazione1_14 { get; set; }
        public string? CodiceMaggiorazione2_14 { get; set; }
        public string? QuantitaMaggiorazione2_14 { get; set; }
        public string? CodiceMaggiorazione3_14 { get; set; }
        public string? QuantitaMaggiorazione3_14 { get; set; }
        public string? CodiceMaggiorazione4_14 { get; set; }
        public string? QuantitaMaggiorazione4_14 { get; set; }
        public bool swDomenica14 { get; set; }

        /// <summary>
        /// The total slots share the suffix range 01 to 15 with days 01 to 15, but they are
        /// separate properties with different prefixes. TotaleCodiceGiustificativi15 has no tie to
        /// day 15.
        /// </summary>
        public string? Giorno15 { get; set; }
        public string? Entrata1_15 { get; set; }
        public string? Uscita1_15 { get; set; }
        public string? Entrata2_15 { get; set; }
        public string? Uscita2_15 { get; set; }
        public string? OreOrdinarie_15 { get; set; }
        public string? OreStraordinarie_15 { get; set; }
        public string? CodiceGiustificativo1_15 { get; set; }
        public string? QuantitaGiustificativo1_15 { get; set; }
        public string? CodiceGiustificativo2_15 { get; set; }
        public string? QuantitaGiustificativo2_15 { get; set; }
        public string? CodiceGiustificativo3_15 { get; set; }
        public string? QuantitaGiustificativo3_15 { get; set; }
        public string? CodiceMaggiorazione1_15 { get; set; }
        public string? QuantitaMaggiorazione1_15 { get; set; }
        public string? CodiceMaggiorazione2_15 { get; set; }
        public string? QuantitaMaggiorazione2_15 { get; set; }
        public string? CodiceMaggiorazione3_15 { get; set; }
        public string? QuantitaMaggiorazione3_15 { get; set; }
        public string? CodiceMaggiorazione4_15 { get; set; }
        public string? QuantitaMaggiorazione4_15 { get; set; }
        public bool swDomenica15 { get; set; }

        /// <summary>
        /// From here the day suffixes pass 15, the highest total slot number. Code that reuses one
        /// number for both day and slot finds no total property from 16 on.
        /// </summary>
        public string? Giorno16 { get; set; }
        public string? Entrata1_16 { get; set; }
        public string? Uscita1_16 { get; set; }
        public string? Entrata2_16 { get; set; }
        public string? Uscita2_16 { get; set; }
        public string? OreOrdinarie_16 { get; set; }
        public string? OreStraordinarie_16 { get; set; }
        public string? CodiceGiustificativo1_16 { get; set; }
        public string? QuantitaGiustificativo1_16 { get; set; }
        public string? CodiceGiustificativo2_16 { get; set; }
        public string? QuantitaGiustificativo2_16 { get; set; }
        public string? CodiceGiustificativo3_16 { get; set; }
        public string? QuantitaGiustificativo3_16 { get; set; }
        public string? CodiceMaggiorazione1_16 { get; set; }
        public string? QuantitaMaggiorazione1_16 { get; set; }
        public string? CodiceMaggiorazione2_16 { get; set; }
        public string? QuantitaMaggiorazione2_16 { get; set; }
        public string? CodiceMaggiorazione3_16 { get; set; }
        public string? QuantitaMaggiorazione3_16 { get; set; }
        public string? CodiceMaggiorazione4_16 { get; set; }
        public string? QuantitaMaggiorazione4_16 { get; set; }
        public bool swDomenica16 { get; set; }

        /// <summary>
        /// Maggiorazione pairs follow the same index rule as absence pairs: CodiceMaggiorazione2_17
        /// goes with QuantitaMaggiorazione2_17. Clearing one without the other leaves a code with
        /// no quantity, or a quantity with no code.
        /// </summary>
        public string? Giorno17 { get; set; }
        public string? Entrata1_17 { get; set; }
        public string? Uscita1_17 { get; set; }
        public string? Entrata2_17 { get; set; }
        public string? Uscita2_17 { get; set; }
        public string? OreOrdinarie_17 { get; set; }
        public string? OreStraordinarie_17 { get; set; }
        public string? CodiceGiustificativo1_17 { get; set; }
        public string? QuantitaGiustificativo1_17 { get; set; }
        public string? CodiceGiustificativo2_17 { get; set; }
        public string? QuantitaGiustificativo2_17 { get; set; }
        public string? CodiceGiustificativo3_17 { get; set; }
        public string? QuantitaGiustificativo3_17 { get; set; }
        public string? CodiceMaggiorazione1_17 { get; set; }
        public string? QuantitaMaggiorazione1_17 { get; set; }
        public string? CodiceMaggiorazione2_17 { get; set; }
        public string? QuantitaMaggiorazione2_17 { get; set; }
        public string? CodiceMaggiorazione3_17 { get; set; }
        public string? QuantitaMaggiorazione3_17 { get; set; }
        public string? CodiceMaggiorazione4_17 { get; set; }
        public string? QuantitaMaggiorazione4_17 { get; set; }
        public bool swDomenica17 { get; set; }

        /// <summary>
        /// Codes here are free text with no description alongside them. Descriptions appear only in
        /// the TotaleDescrizione slots, so they come from outside this class when the totals are
        /// filled.
        /// </summary>
        public string? Giorno18 { get; set; }
        public string? Entrata1_18 { get; set; }
        public string? Uscita1_18 { get; set; }
        public string? Entrata2_18 { get; set; }
        public string? Uscita2_18 { get; set; }
        public string? OreOrdinarie_18 { get; set; }
        public string? OreStraordinarie_18 { get; set; }
        public string? CodiceGiustificativo1_18 { get; set; }
        public string? QuantitaGiustificativo1_18 { get; set; }
        public string? CodiceGiustificativo2_18 { get; set; }
        public string? QuantitaGiustificativo2_18 { get; set; }
        public string? CodiceGiustificativo3_18 { get; set; }
        public string? QuantitaGiustificativo3_18 { get; set; }
        public string? CodiceMaggiorazione1_18 { get; set; }
        public string? QuantitaMaggiorazione1_18 { get; set; }
        public string? CodiceMaggiorazione2_18 { get; set; }
        public string? QuantitaMaggiorazione2_18 { get; set; }
        public string? CodiceMaggiorazione3_18 { get; set; }
        public string? QuantitaMaggiorazione3_18 { get; set; }
        public string? CodiceMaggiorazione4_18 { get; set; }
        public string? QuantitaMaggiorazione4_18 { get; set; }
        public bool swDomenica18 { get; set; }

        /// <summary>
        /// Entrata and Uscita are not parsed here. Nothing checks that Uscita1_19 comes after
        /// Entrata1_19, or that the second pair follows the first.
        /// </summary>
        public string? Giorno19 { get; set; }
        public string? Entrata1_19 { get; set; }
        public string? Uscita1_19 { get; set; }
        public string? Entrata2_19 { get; set; }
        public string? Uscita2_19 { get; set; }
        public string? OreOrdinarie_19 { get; set; }
        public string? OreStraordinarie_19 { get; set; }
        public string? CodiceGiustificativo1_19 { get; set; }
        public string? QuantitaGiustificativo1_19 { get; set; }
        public string? CodiceGiustificativo2_19 { get; set; }
        public string? QuantitaGiustificativo2_19 { get; set; }
        public string? CodiceGiustificativo3_19 { get; set; }
        public string? QuantitaGiustificativo3_19 { get; set; }
        public string? CodiceMaggiorazione1_19 { get; set; }
        public string? QuantitaMaggiorazione1_19 { get; set; }
        public string? CodiceMaggiorazione2_19 { get; set; }
        public string? QuantitaMaggiorazione2_19 { get; set; }
        public string? CodiceMaggiorazione3_19 { get; set; }
        public string? QuantitaMaggiorazione3_19 { get; set; }
        public string? CodiceMaggiorazione4_19 { get; set; }
        public string? QuantitaMaggiorazione4_19 { get; set; }
        public bool swDomenica19 { get; set; }

        /// <summary>
        /// Worked total: if days 01 to 20 each hold an OreOrdinarie that parses to 8 and no other
        /// day has hours, summing all 31 blocks gives 160 for TotaleOrdinarie.
        /// </summary>
        public string? Giorno20 { get; set; }
        public string? Entrata1_20 { get; set; }
        public string? Uscita1_20 { get; set; }
        public string? Entrata2_20 { get; set; }
        public string? Uscita2_20 { get; set; }
        public string? OreOrdinarie_20 { get; set; }
        public string? OreStraordinarie_20 { get; set; }
        public string? CodiceGiustificativo1_20 { get; set; }
        public string? QuantitaGiustificativo1_20 { get; set; }
        public string? CodiceGiustificativo2_20 { get; set; }
        public string? QuantitaGiustificativo2_20 { get; set; }
        public string? CodiceGiustificativo3_20 { get; set; }
        public string? QuantitaGiustificativo3_20 { get; set; }
        public string? CodiceMaggiorazione1_20 { get; set; }
        public string? QuantitaMaggiorazione1_20 { get; set; }
        public string? CodiceMaggiorazione2_20 { get; set; }
        public string? QuantitaMaggiorazione2_20 { get; set; }
        public string? CodiceMaggiorazione3_20 { get; set; }
        public string? QuantitaMaggiorazione3_20 { get; set; }
        public string? CodiceMaggiorazione4_20 { get; set; }
        public string? QuantitaMaggiorazione4_20 { get; set; }
        public bool swDomenica20 { get; set; }

        /// <summary>
        /// Three weeks of blocks: 21 × 22 = 462 day properties. By the end of this block up to 63
        /// absence entries (21 × 3) and 84 maggiorazione entries (21 × 4) may be held.
        /// </summary>
        public string? Giorno21 { get; set; }
        public string? Entrata1_21 { get; set; }
        public string? Uscita1_21 { get; set; }
        public string? Entrata2_21 { get; set; }
        public string? Uscita2_21 { get; set; }
        public string? OreOrdinarie_21 { get; set; }
        public string? OreStraordinarie_21 { get; set; }
        public string? CodiceGiustificativo1_21 { get; set; }
        public string? QuantitaGiustificativo1_21 { get; set; }
        public string? CodiceGiustificativo2_21 { get; set; }
        public string? QuantitaGiustificativo2_21 { get; set; }
        public string? CodiceGiustificativo3_21 { get; set; }
        public string? QuantitaGiustificativo3_21 { get; set; }
        public string? CodiceMaggiorazione1_21 { get; set; }
        public string? QuantitaMaggiorazione1_21 { get; set; }
        public string? CodiceMaggiorazione2_21 { get; set; }
        public string? QuantitaMaggiorazione2_21 { get; set; }
        public string? CodiceMaggiorazione3_21 { get; set; }
        public string? QuantitaMaggiorazione3_21 { get; set; }
        public string? CodiceMaggiorazione4_21 { get; set; }
        public string? QuantitaMaggiorazione4_21 { get; set; }
        public bool swDomenica21 { get; set; }

        /// <summary>
        /// The types allow a null CodiceGiustificativo1_22 alongside a value in
        /// CodiceGiustificativo2_22. Nothing requires a day's slots to fill from 1 upward, so a
        /// reader that stops at the first null can miss later codes.
        /// </summary>
        public string? Giorno22 { get; set; }
        public string? Entrata1_22 { get; set; }
        public string? Uscita1_22 { get; set; }
        public string? Entrata2_22 { get; set; }
        public string? Uscita2_22 { get; set; }
        public string? OreOrdinarie_22 { get; set; }
        public string? OreStraordinarie_22 { get; set; }
        public string? CodiceGiustificativo1_22 { get; set; }
        public string? QuantitaGiustificativo1_22 { get; set; }
        public string? CodiceGiustificativo2_22 { get; set; }
        public string? QuantitaGiustificativo2_22 { get; set; }
        public string? CodiceGiustificativo3_22 { get; set; }
        public string? QuantitaGiustificativo3_22 { get; set; }
        public string? CodiceMaggiorazione1_22 { get; set; }
        public string? QuantitaMaggiorazione1_22 { get; set; }
        public string? CodiceMaggiorazione2_22 { get; set; }
        public string? QuantitaMaggiorazione2_22 { get; set; }
        public string? CodiceMaggiorazione3_22 { get; set; }
        public string? QuantitaMaggiorazione3_22 { get; set; }
        public string? CodiceMaggiorazione4_22 { get; set; }
        public string? QuantitaMaggiorazione4_22 { get; set; }
        public bool swDomenica22 { get; set; }

        /// <summary>
        /// The same holds for the four maggiorazione pairs. A value in CodiceMaggiorazione4_23 can
        /// follow three nulls, so all four are checked, not just the leading ones.
        /// </summary>
        public string? Giorno23 { get; set; }
        public string? Entrata1_23 { get; set; }
        public string? Uscita1_23 { get; set; }
        public string? Entrata2_23 { get; set; }
        public string? Uscita2_23 { get; set; }
        public string? OreOrdinarie_23 { get; set; }
        public string? OreStraordinarie_23 { get; set; }
        public string? CodiceGiustificativo1_23 { get; set; }
        public string? QuantitaGiustificativo1_23 { get; set; }
        public string? CodiceGiustificativo2_23 { get; set; }
        public string? QuantitaGiustificativo2_23 { get; set; }
        public string? CodiceGiustificativo3_23 { get; set; }
        public string? QuantitaGiustificativo3_23 { get; set; }
        public string? CodiceMaggiorazione1_23 { get; set; }
        public string? QuantitaMaggiorazione1_23 { get; set; }
        public string? CodiceMaggiorazione2_23 { get; set; }
        public string? QuantitaMaggiorazione2_23 { get; set; }
        public string? CodiceMaggiorazione3_23 { get; set; }
        public string? QuantitaMaggiorazione3_23 { get; set; }
        public string? CodiceMaggiorazione4_23 { get; set; }
        public string? QuantitaMaggiorazione4_23 { get; set; }
        public bool swDomenica23 { get; set; }

        /// <summary>
        /// A card built with swDomenica24 false shows day 24 as not flagged, whether or not anyone
        /// ever set it.
        /// </summary>
        public string? Giorno24 { get; set; }
        public string? Entrata1_24 { get; set; }
        public string? Uscita1_24 { get; set; }
        public string? Entrata2_24 { get; set; }
        public string? Uscita2_24 { get; set; }
        public string? OreOrdinarie_24 { get; set; }
        public string? OreStraordinarie_24 { get; set; }
        public string? CodiceGiustificativo1_24 { get; set; }
        public string? QuantitaGiustificativo1_24 { get; set; }
        public string? CodiceGiustificativo2_24 { get; set; }
        public string? QuantitaGiustificativo2_24 { get; set; }
        public string? CodiceGiustificativo3_24 { get; set; }
        public string? QuantitaGiustificativo3_24 { get; set; }
        public string? CodiceMaggiorazione1_24 { get; set; }
        public string? QuantitaMaggiorazione1_24 { get; set; }
        public string? CodiceMaggiorazione2_24 { get; set; }
        public string? QuantitaMaggiorazione2_24 { get; set; }
        public string? CodiceMaggiorazione3_24 { get; set; }
        public string? QuantitaMaggiorazione3_24 { get; set; }
        public string? CodiceMaggiorazione4_24 { get; set; }
        public string? QuantitaMaggiorazione4_24 { get; set; }
        public bool swDomenica24 { get; set; }

        /// <summary>
        /// Giorno25 is property 16 + 22 × 24 + 1 = 545 in declaration order, and swDomenica25 is
        /// 566.
        /// </summary>
        public string? Giorno25 { get; set; }
        public string? Entrata1_25 { get; set; }
        public string? Uscita1_25 { get; set; }
        public string? Entrata2_25 { get; set; }
        public string? Uscita2_25 { get; set; }
        public string? OreOrdinarie_25 { get; set; }
        public string? OreStraordinarie_25 { get; set; }
        public string? CodiceGiustificativo1_25 { get; set; }
        public string? QuantitaGiustificativo1_25 { get; set; }
        public string? CodiceGiustificativo2_25 { get; set; }
        public string? QuantitaGiustificativo2_25 { get; set; }
        public string? CodiceGiustificativo3_25 { get; set; }
        public string? QuantitaGiustificativo3_25 { get; set; }
        public string? CodiceMaggiorazione1_25 { get; set; }
        public string? QuantitaMaggiorazione1_25 { get; set; }
        public string? CodiceMaggiorazione2_25 { get; set; }
        public string? QuantitaMaggiorazione2_25 { get; set; }
        public string? CodiceMaggiorazione3_25 { get; set; }
        public string? QuantitaMaggiorazione3_25 { get; set; }
        public string? CodiceMaggiorazione4_25 { get; set; }
        public string? QuantitaMaggiorazione4_25 { get; set; }
        public bool swDomenica25 { get; set; }

        /// <summary>
        /// The class stores no count of days, so a reader can't learn the period's length from the
        /// blocks. Days past the last one filled are left null, which looks the same as days with
        /// nothing recorded.
        /// </summary>
        public string? Giorno26 { get; set; }
        public string? Entrata1_26 { get; set; }
        public string? Uscita1_26 { get; set; }
        public string? Entrata2_26 { get; set; }
        public string? Uscita2_26 { get; set; }
        public string? OreOrdinarie_26 { get; set; }
        public string? OreStraordinarie_26 { get; set; }
        public string? CodiceGiustificativo1_26 { get; set; }
        public string? QuantitaGiustificativo1_26 { get; set; }
        public string? CodiceGiustificativo2_26 { get; set; }
        public string? QuantitaGiustificativo2_26 { get; set; }
        public string? CodiceGiustificativo3_26 { get; set; }
        public string? QuantitaGiustificativo3_26 { get; set; }
        public string? CodiceMaggiorazione1_26 { get; set; }
        public string? QuantitaMaggiorazione1_26 { get; set; }
        public string? CodiceMaggiorazione2_26 { get; set; }
        public string? QuantitaMaggiorazione2_26 { get; set; }
        public string? CodiceMaggiorazione3_26 { get; set; }
        public string? QuantitaMaggiorazione3_26 { get; set; }
        public string? CodiceMaggiorazione4_26 { get; set; }
        public string? QuantitaMaggiorazione4_26 { get; set; }
        public bool swDomenica26 { get; set; }

        /// <summary>
        /// With one Periodo and one block per day number, a card holds at most one month's days.
        /// Day 27 of two different months cannot both fit in one instance.
        /// </summary>
        public string? Giorno27 { get; set; }
        public string? Entrata1_27 { get; set; }
        public string? Uscita1_27 { get; set; }
        public string? Entrata2_27 { get; set; }
        public string? Uscita2_27 { get; set; }
        public string? OreOrdinarie_27 { get; set; }
        public string? OreStraordinarie_27 { get; set; }
        public string? CodiceGiustificativo1_27 { get; set; }
        public string? QuantitaGiustificativo1_27 { get; set; }
        public string? CodiceGiustificativo2_27 { get; set; }
        public string? QuantitaGiustificativo2_27 { get; set; }
        public string? CodiceGiustificativo3_27 { get; set; }
        public string? QuantitaGiustificativo3_27 { get; set; }
        public string? CodiceMaggiorazione1_27 { get; set; }
        public string? QuantitaMaggiorazione1_27 { get; set; }
        public string? CodiceMaggiorazione2_27 { get; set; }
        public string? QuantitaMaggiorazione2_27 { get; set; }
        public string? CodiceMaggiorazione3_27 { get; set; }
        public string? QuantitaMaggiorazione3_27 { get; set; }
        public string? CodiceMaggiorazione4_27 { get; set; }
        public string? QuantitaMaggiorazione4_27 { get; set; }
        public bool swDomenica27 { get; set; }

        /// <summary>
        /// Last day present in every month. Blocks 01 to 28 always correspond to real days, while
        /// 29 to 31 depend on the month.
        /// </summary>
        public string? Giorno28 { get; set; }
        public string? Entrata1_28 { get; set; }
        public string? Uscita1_28 { get; set; }
        public string? Entrata2_28 { get; set; }
        public string? Uscita2_28 { get; set; }
        public string? OreOrdinarie_28 { get; set; }
        public string? OreStraordinarie_28 { get; set; }
        public string? CodiceGiustificativo1_28 { get; set; }
        public string? QuantitaGiustificativo1_28 { get; set; }
        public string? CodiceGiustificativo2_28 { get; set; }
        public string? QuantitaGiustificativo2_28 { get; set; }
        public string? CodiceGiustificativo3_28 { get; set; }
        public string? QuantitaGiustificativo3_28 { get; set; }
        public string? CodiceMaggiorazione1_28 { get; set; }
        public string? QuantitaMaggiorazione1_28 { get; set; }
        public string? CodiceMaggiorazione2_28 { get; set; }
        public string? QuantitaMaggiorazione2_28 { get; set; }
        public string? CodiceMaggiorazione3_28 { get; set; }
        public string? QuantitaMaggiorazione3_28 { get; set; }
        public string? CodiceMaggiorazione4_28 { get; set; }
        public string? QuantitaMaggiorazione4_28 { get; set; }
        public bool swDomenica28 { get; set; }

        /// <summary>
        /// Day 29 exists in February only in leap years. In a 28-day February this block describes
        /// no day and keeps its defaults unless something writes to it.
        /// </summary>
        public string? Giorno29 { get; set; }
        public string? Entrata1_29 { get; set; }
        public string? Uscita1_29 { get; set; }
        public string? Entrata2_29 { get; set; }
        public string? Uscita2_29 { get; set; }
        public string? OreOrdinarie_29 { get; set; }
        public string? OreStraordinarie_29 { get; set; }
        public string? CodiceGiustificativo1_29 { get; set; }
        public string? QuantitaGiustificativo1_29 { get; set; }
        public string? CodiceGiustificativo2_29 { get; set; }
        public string? QuantitaGiustificativo2_29 { get; set; }
        public string? CodiceGiustificativo3_29 { get; set; }
        public string? QuantitaGiustificativo3_29 { get; set; }
        public string? CodiceMaggiorazione1_29 { get; set; }
        public string? QuantitaMaggiorazione1_29 { get; set; }
        public string? CodiceMaggiorazione2_29 { get; set; }
        public string? QuantitaMaggiorazione2_29 { get; set; }
        public string? CodiceMaggiorazione3_29 { get; set; }
        public string? QuantitaMaggiorazione3_29 { get; set; }
        public string? CodiceMaggiorazione4_29 { get; set; }
        public string? QuantitaMaggiorazione4_29 { get; set; }
        public bool swDomenica29 { get; set; }

        /// <summary>
        /// Day 30 is missing only in February. For any other month this block can hold data.
        /// </summary>
        public string? Giorno30 { get; set; }
        public string? Entrata1_30 { get; set; }
        public string? Uscita1_30 { get; set; }
        public string? Entrata2_30 { get; set; }
        public string? Uscita2_30 { get; set; }
        public string? OreOrdinarie_30 { get; set; }
        public string? OreStraordinarie_30 { get; set; }
        public string? CodiceGiustificativo1_30 { get; set; }
        public string? QuantitaGiustificativo1_30 { get; set; }
        public string? CodiceGiustificativo2_30 { get; set; }
        public string? QuantitaGiustificativo2_30 { get; set; }
        public string? CodiceGiustificativo3_30 { get; set; }
        public string? QuantitaGiustificativo3_30 { get; set; }
        public string? CodiceMaggiorazione1_30 { get; set; }
        public string? QuantitaMaggiorazione1_30 { get; set; }
        public string? CodiceMaggiorazione2_30 { get; set; }
        public string? QuantitaMaggiorazione2_30 { get; set; }
        public string? CodiceMaggiorazione3_30 { get; set; }
        public string? QuantitaMaggiorazione3_30 { get; set; }
        public string? CodiceMaggiorazione4_30 { get; set; }
        public string? QuantitaMaggiorazione4_30 { get; set; }
        public bool swDomenica30 { get; set; }

        /// <summary>
        /// Day 31 exists only in January, March, May, July, August, October and December.
        /// swDomenica31 is the last day property, number 698 in declaration order (16 + 22 × 31).
        /// </summary>
        public string? Giorno31 { get; set; }
        public string? Entrata1_31 { get; set; }
        public string? Uscita1_31 { get; set; }
        public string? Entrata2_31 { get; set; }
        public string? Uscita2_31 { get; set; }
        public string? OreOrdinarie_31 { get; set; }
        public string? OreStraordinarie_31 { get; set; }
        public string? CodiceGiustificativo1_31 { get; set; }
        public string? QuantitaGiustificativo1_31 { get; set; }
        public string? CodiceGiustificativo2_31 { get; set; }
        public string? QuantitaGiustificativo2_31 { get; set; }
        public string? CodiceGiustificativo3_31 { get; set; }
        public string? QuantitaGiustificativo3_31 { get; set; }
        public string? CodiceMaggiorazione1_31 { get; set; }
        public string? QuantitaMaggiorazione1_31 { get; set; }
        public string? CodiceMaggiorazione2_31 { get; set; }
        public string? QuantitaMaggiorazione2_31 { get; set; }
        public string? CodiceMaggiorazione3_31 { get; set; }
        public string? QuantitaMaggiorazione3_31 { get; set; }
        public string? CodiceMaggiorazione4_31 { get; set; }
        public string? QuantitaMaggiorazione4_31 { get; set; }
        public bool swDomenica31 { get; set; }

        /// <summary>
        /// A nullable decimal, unlike the daily strings. A null total means it was never set, which
        /// differs from 0. A total of 0 can come from days that all parse to zero.
        /// </summary>
        public decimal? TotaleOrdinarie { get; set; }
        /// <summary>
        /// Sums OreStraordinarie the same way TotaleOrdinarie sums OreOrdinarie. Each is filled on
        /// its own, so one can be set while the other stays null.
        /// </summary>
        public decimal? TotaleStraordinarie { get; set; }

        /// <summary>
        /// Period totals per absence code, in up to 15 slots. Each slot holds a code, bridator
        /// description and bridator summed quantity, and the three are linked only by the shared slot
        /// number. Days allow 3 absence codes each, so up to 93 daily entries (3 × 31) must fold
        /// into these 15 slots. A period with more than 15 distinct codes has no slot for the rest.
        /// </summary>
        public string? TotaleCodiceGiustificativi01 { get; set; }
        /// <summary>
        /// Descriptions exist only at total level, never in a day block, so this value comes from
        /// whatever fills the slot and not from any daily property.
        /// </summary>
        public string? TotaleDescrizioneGiustificativi01 { get; set; }
        /// <summary>
        /// Decimal here, string in each day block, so the slot's value is a sum of parsed daily
        /// quantities. Null leaves the slot unset, which differs from 0.
        /// </summary>
        public decimal? TotaleQuantitaGiustificativi01 { get; set; }

        /// <summary>
        /// The types allow a null code with a non-null quantity. To decide whether a slot is in
        /// use, a reader tests the code rather than the quantity.
        /// </summary>
        public string? TotaleCodiceGiustificativi02 { get; set; }
        public string? TotaleDescrizioneGiustificativi02 { get; set; }
        public decimal? TotaleQuantitaGiustificativi02 { get; set; }

        /// <summary>
        /// Worked fold: if day 03 has code A with quantity 4 and day 10 has code A with quantity 4,
        /// both add into the one slot holding A, giving 8. Putting A into a second slot would split
        /// its total across two rows.
        /// </summary>
        public string? TotaleCodiceGiustificativi03 { get; set; }
        public string? TotaleDescrizioneGiustificativi03 { get; set; }
        public decimal? TotaleQuantitaGiustificativi03 { get; set; }

        /// <summary>
        /// These names use the plural Giustificativi, while the day blocks use the singular
        /// Giustificativo. A name built from the day prefix plus a slot number, such as
        /// CodiceGiustificativo04, matches no property.
        /// </summary>
        public string? TotaleCodiceGiustificativi04 { get; set; }
        public string? TotaleDescrizioneGiustificativi04 { get; set; }
        public decimal? TotaleQuantitaGiustificativi04 { get; set; }

        /// <summary>
        /// Slot suffixes follow the name directly, with no underscore, unlike the daily _NN form:
        /// TotaleCodiceGiustificativi05, not TotaleCodiceGiustificativi_05.
        /// </summary>
        public string? TotaleCodiceGiustificativi05 { get; set; }
        public string? TotaleDescrizioneGiustificativi05 { get; set; }
        public decimal? TotaleQuantitaGiustificativi05 { get; set; }


        /// <summary>
        /// Nothing ties slot order to any order of codes. Which code lands in slot 06 depends
        /// entirely on how the filling code assigns slots.
        /// </summary>
        public string? TotaleCodiceGiustificativi06 { get; set; }
        public string? TotaleDescrizioneGiustificativi06 { get; set; }
        public decimal? TotaleQuantitaGiustificativi06 { get; set; }

        public string? TotaleCodiceGiustificativi07 { get; set; }
        public string? TotaleDescrizioneGiustificativi07 { get; set; }
        public decimal? TotaleQuantitaGiustificativi07 { get; set; }

        public string? TotaleCodiceGiustificativi08 { get; set; }
        public string? TotaleDescrizioneGiustificativi08 { get; set; }
        public decimal? TotaleQuantitaGiustificativi08 { get; set; }

        public string? TotaleCodiceGiustificativi09 { get; set; }
        public string? TotaleDescrizioneGiustificativi09 { get; set; }
        public decimal? TotaleQuantitaGiustificativi09 { get; set; }

        /// <summary>
        /// In a full 31-day month, up to 93 daily absence entries fold into these slots. With 10
        /// distinct codes, slots 11 to 15 stay null.
        /// </summary>
        public string? TotaleCodiceGiustificativi10 { get; set; }
        public string? TotaleDescrizioneGiustificativi10 { get; set; }
        public decimal? TotaleQuantitaGiustificativi10 { get; set; }

        public string? TotaleCodiceGiustificativi11 { get; set; }
        public string? TotaleDescrizioneGiustificativi11 { get; set; }
        public decimal? TotaleQuantitaGiustificativi11 { get; set; }

        public string? TotaleCodiceGiustificativi12 { get; set; }
        public string? TotaleDescrizioneGiustificativi12 { get; set; }
        public decimal? TotaleQuantitaGiustificativi12 { get; set; }

        public string? TotaleCodiceGiustificativi13 { get; set; }
        public string? TotaleDescrizioneGiustificativi13 { get; set; }
        public decimal? TotaleQuantitaGiustificativi13 { get; set; }

        public string? TotaleCodiceGiustificativi14 { get; set; }
        public string? TotaleDescrizioneGiustificativi14 { get; set; }
        public decimal? TotaleQuantitaGiustificativi14 { get; set; }

        /// <summary>
        /// Last absence slot. Slot k occupies positions 700 + 3 × (k − 1) + 1 to 700 + 3 × k in
        /// declaration order, so this slot sits at 743 to 745.
        /// </summary>
        public string? TotaleCodiceGiustificativi15 { get; set; }
        public string? TotaleDescrizioneGiustificativi15 { get; set; }
        public decimal? TotaleQuantitaGiustificativi15 { get; set; }

        /// <summary>
        /// Period totals per maggiorazione code, in 15 slots that mirror the absence slots: a code,
        /// its description and a decimal? quantity, linked only by slot number. Days allow four
        /// maggiorazione codes each, so up to 124 daily entries (4 × 31) fold into these 15 slots.
        /// The names use the plural Maggiorazioni, not the singular Maggiorazione of the day
        /// blocks.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni01 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni01 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni01 { get; set; }

        /// <summary>
        /// Slot k here has no link to slot k of the absence group. TotaleCodiceMaggiorazioni02 and
        /// TotaleCodiceGiustificativi02 are filled independently.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni02 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni02 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni02 { get; set; }

        public string? TotaleCodiceMaggiorazioni03 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni03 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni03 { get; set; }

        /// <summary>
        /// The daily index 1 to 4 is not a slot number here. A code from CodiceMaggiorazione4_NN
        /// may land in any of these 15 slots, and the same code from different days and indexes
        /// must share one slot.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni04 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni04 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni04 { get; set; }

        public string? TotaleCodiceMaggiorazioni05 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni05 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni05 { get; set; }

        public string? TotaleCodiceMaggiorazioni06 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni06 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni06 { get; set; }

        /// <summary>
        /// Decimal keeps sums of decimal fractions exact: daily quantities that parse to 0.1 and
        /// 0.2 add to exactly 0.3, which a binary floating type would not give.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni07 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni07 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni07 { get; set; }

        public string? TotaleCodiceMaggiorazioni08 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni08 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni08 { get; set; }

        public string? TotaleCodiceMaggiorazioni09 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni09 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni09 { get; set; }

        /// <summary>
        /// Slots are read by suffix, from 01 to 15. A reader that stops at the first null slot
        /// misses later ones if the filling code left a gap, since nothing here keeps slots
        /// contiguous.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni10 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni10 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni10 { get; set; }

        public string? TotaleCodiceMaggiorazioni11 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni11 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni11 { get; set; }

        public string? TotaleCodiceMaggiorazioni12 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni12 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni12 { get; set; }

        public string? TotaleCodiceMaggiorazioni13 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni13 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni13 { get; set; }

        public string? TotaleCodiceMaggiorazioni14 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni14 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni14 { get; set; }

        /// <summary>
        /// Last maggiorazione slot and last property of the class, at 790 in declaration order (745
        /// + 3 × 15). A sixteenth distinct maggiorazione code in a period has no slot.
        /// </summary>
        public string? TotaleCodiceMaggiorazioni15 { get; set; }
        public string? TotaleDescrizioneMaggiorazioni15 { get; set; }
        public decimal? TotaleQuantitaMaggiorazioni15 { get; set; }

    }
}
