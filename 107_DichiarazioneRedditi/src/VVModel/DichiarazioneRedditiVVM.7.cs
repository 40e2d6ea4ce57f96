/*
 * Writes the fixed-width Ivadat records for one activity of the current company into the given
 * StreamWriter, with record length and field positions chosen by Esercizio. Each record starts as
 * a blank string of the year's length. AggiornaValoriRedditi places the activity's values on it,
 * then Libreria.FunzioniStringhe.InserimentoValore sets the header fields one at a time before the
 * line is padded and written. The method shares class state with the rest of the partial class: it
 * reads DatiRedditi, ListaVociRedditi, AziendaCorrente, swIvaAnagrafica and swNoVersamenti,
 * appends to CalcoloPassaggio, and advances the Intercalare counter. An annual model "Q" produces
 * a second record right after the first, built from the same string.
 */
using System;
using System.Linq;
using System.Windows.Controls;
using DichiarazioneRedditi.Model;
using GestioneAnagrafica.Model;
using System.ComponentModel;
using System.IO;
using System.Windows;


namespace DichiarazioneRedditi.VVModel
{
    public partial class DichiarazioneRedditiVVM: INotifyPropertyChanged
	{
		/// <summary>
		/// Emits one record, or two when ModelloIvaAnnuale is "Q", for each call. The writer must
		/// already be open, and datiannuali is expected to belong to the same activity. Nothing is
		/// written when the activity has no DatiRedditi rows.
		/// </summary>
		private void CreaIvadat(Aziendeattivita attivita, Aziendeattivitadatiannuali datiannuali, StreamWriter sw)
		{
			// Count()==0 walks the whole collection. The activity is skipped before any trace
			// text, counter change or write, so Intercalare stays as it was for skipped
			// activities.
			if (DatiRedditi.Where(x => x.IdAttivita==attivita.Id).Count()==0)
				return;
			// Appends a trace line to the shared CalcoloPassaggio text. It builds up across calls
			// and is not reset here.
			CalcoloPassaggio = CalcoloPassaggio + "Ivadat - attivita " + attivita.Descrizione + Environment.NewLine;
			// Holds the record being built. InserimentoValore returns a new string, so each step
			// reassigns it, and the order of the steps is the order in which the fields are laid
			// down.
			string intesta = string.Empty;
			// The VH13 voice is looked up again inside whichever case runs. The variable is shared
			// only because the cases sit in one switch scope.
			Vociredditi vociredditi = null;
			// Only 2015 to 2024 are handled, and each year has bridator own record length and field
			// offsets. Any other Esercizio writes no line, although the CalcoloPassaggio entry
			// above has already been added.
			switch (Esercizio)
			{
				// The 2015 layout is the only one that writes the ModelloRedditi code, and its
				// flag positions differ from every later year's.
				case 2015:
					// Starts from 6466 spaces, which is the 2015 record length, so untouched
					// positions stay blank.
					intesta = string.Concat(Enumerable.Repeat(" ", 6466));
					// Runs before the header fields, so the fixed fields below are placed on the
					// string it returns rather than the other way round.
					intesta = AggiornaValoriRedditi(attivita, intesta);
					// The company CodiceFiscale goes in with width 16 at position 4. The widths
					// passed in this method match the values inserted, for example 3 for "X01" and
					// 1 for each flag.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					// Position 21 gets a constant "0" for every activity.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					// Maps the annual model to a digit at 23: N to 0, T to 1, Q to 2, U to 3, E to
					// 4. Any other value leaves position 23 as AggiornaValoriRedditi returned it.
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// N, T and Q get "0" in the 4-wide counter field. Every other model, including
					// unmapped ones, pre-increments the shared Intercalare. For example, with
					// Intercalare at 2 and model "U", the counter becomes 3 and the field gets
					// "3". "###0" prints 0 as "0", not as an empty string.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					// When swIvaAnagrafica is off, positions 29, 74 and 80 keep their earlier
					// content.
					if (swIvaAnagrafica)
					{
						// Marks at 29 that the activity data that follows is present.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						// Atecofin2007 is written with width 6 at 74.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						// DescrizioneAttivita2007 is written with width 50 at 80, right after the
						// 6-character code field.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// ModelloRedditi becomes "X01" to "X09" with width 3 at 389. "760G" and any
					// unlisted value, null included, both get "X00".
					if (datiannuali.ModelloRedditi == "740E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X01", 3, 389);
					else if (datiannuali.ModelloRedditi == "740F")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X02", 3, 389);
					else if (datiannuali.ModelloRedditi == "740G")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X03", 3, 389);
					else if (datiannuali.ModelloRedditi == "750E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X04", 3, 389);
					else if (datiannuali.ModelloRedditi == "750F")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X05", 3, 389);
					else if (datiannuali.ModelloRedditi == "750G")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X06", 3, 389);
					else if (datiannuali.ModelloRedditi == "760S")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X07", 3, 389);
					else if (datiannuali.ModelloRedditi == "760E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X08", 3, 389);
					else if (datiannuali.ModelloRedditi == "760F")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X09", 3, 389);
					else if (datiannuali.ModelloRedditi == "760G")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X00", 3, 389);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X00", 3, 389);
					// This flag is set only under regime "A" with a ForfetizzazioneIVA that is
					// neither null nor zero. In every other case the position keeps bridator earlier
					// content.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2124);
					// A constant "0" at 2286 in the 2015 layout. From 2016 on, the same constant
					// sits at 2347.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2286);
					// A constant "1" at 2673 in the 2015 layout. From 2016 to 2020 it sits at
					// 2758, and from 2021 it is no longer written.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2673);
					// When no "VH13" voice is loaded, position 3325 is left untouched. When the
					// voice exists but has no data for this activity, or bridator value is zero, the
					// field gets "0".
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						// CercaDatiModiva looks up this activity's data for the voice. A null
						// result is handled below in the same way as a zero value.
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3325);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3325);
					}
					// In 2015, swNoVersamenti marks 3507. When the switch is off, the position
					// stays as it was.
					if (swNoVersamenti)
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 3507);
					// The record is padded to bridator fixed 2015 length of 6466 before it is written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6466));
					// The second "Q" record reuses the string that was just written, so every
					// other field carries over and only the counter and the code at 23 change.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						// For "Q" this is the only increment, because the first record got "0".
						// For example, with Intercalare at 4, the second record gets "5".
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						// The second record's model code depends on RegimeIVA: "A" gives "4" and
						// anything else gives "3". This overwrites the "2" written for the first
						// record.
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy is padded to the same 6466 length and written right after the
						// first record, so the two stay next to each other in the file.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6466));
					}
					break;
				// The 2016 layout has no ModelloRedditi field at 389. Its flags move to 2185,
				// 2347, 2758, 3410 and 3592, and its length is 6674.
				case 2016:
					// 6674 spaces, the 2016 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6674));
					// As in every year, the values come first and the header fields are written
					// after them.
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					// The same model-to-digit mapping as in 2015. Unlisted models leave position
					// 23 unchanged.
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// N, T and Q get "0", and other models advance Intercalare before writing it.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					// When the switch is on, the activity marker, code and description go to the
					// same positions 29, 74 and 80 as in 2015.
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// The ForfetizzazioneIVA flag sits at 2185 from 2016 on. With regime "A" and a
					// zero or null value, it is left unset.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					// A constant "0" at the 2016 position 2347.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					// A constant "1" at 2758, which replaces 2673 from the 2015 layout.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2758);
					// In 2016 the VH13 indicator goes to 3410. If the voice is missing from
					// ListaVociRedditi, 3410 is not written.
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3410);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3410);
					}
					// 2016 is the last year in which swNoVersamenti writes anything, here at 3592.
					if (swNoVersamenti)
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 3592);
					// Padded to 6674 before writing.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6674));
					// When the model is "Q", a second record follows with the same rule as in
					// 2015.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						// Advances the shared counter once more for the copy.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The second record uses the same 2016 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6674));
					}
					break;
				// The 2017 record is 6615 long, shorter than in 2016. swNoVersamenti has no field
				// here, so the switch has no effect for this year and the ones after it.
				case 2017:
					// 6615 spaces, the 2017 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6615));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// The counter rule is unchanged: only models other than N, T and Q consume an
					// Intercalare number for the first record.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					// The same marker, code and description positions as in the earlier years.
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// The ForfetizzazioneIVA flag stays at 2185.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					// The constants at 2347 and 2758 are the same as in 2016.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2758);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						// From 2017 on, the "VH13" indicator sits at 3509. It is "1" only when
						// data exists and bridator value is nonzero.
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Written without any swNoVersamenti field. The length is 6615.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6615));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy is padded to 6615 as well.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6615));
					}
					break;
				// The 2018 layout keeps the 2017 positions and only grows the record to 6641.
				case 2018:
					// 6641 spaces, the 2018 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6641));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// N, T and Q write "0"; other models take the next Intercalare number.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);

					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// Flag positions 2185, 2347, 2758 and 3509 are the same as in 2017.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2758);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6641 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6641));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6641 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6641));
					}
					break;
				// The 2019 layout keeps the 2017 positions, with the length set to 6680.
				case 2019:
					// 6680 spaces, the 2019 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6680));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// Pre-increment means that the first number handed out is one more than the
					// value Intercalare held on entry.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2758);
					// Same VH13 handling at 3509.
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6680 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6680));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6680 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6680));
					}
					break;
				// The 2020 layout keeps the 2017 positions, with the length set to 6738.
				case 2020:
					// 6738 spaces, the 2020 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6738));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// The ForfetizzazioneIVA flag is still at 2185.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2758);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6738 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6738));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6738 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6738));
					}
					break;
				// From 2021 the constant "1" at 2758 is no longer written, so that position keeps
				// whatever AggiornaValoriRedditi returned. The length is 6764.
				case 2021:
					// 6764 spaces, the 2021 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6764));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// N, T and Q write "0"; other models take the next Intercalare number.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					// Only the "0" at 2347 remains of the two constants.
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					// VH13 still goes to 3509 from 2021 on.
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6764 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6764));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6764 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6764));
					}
					break;
				// The 2022 layout matches 2021 apart from the length, which is 6849.
				case 2022:
					// 6849 spaces, the 2022 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6849));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					// The ForfetizzazioneIVA flag stays at 2185.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6849 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6849));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6849 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6849));
					}
					break;
				// The 2023 layout matches 2021 apart from the length, which is 6850.
				case 2023:
					// 6850 spaces, the 2023 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6850));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					// N, T and Q write "0"; other models take the next Intercalare number.
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);

					// 2023 still uses Atecofin2007 and DescrizioneAttivita2007.
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2007, 6, 74);
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2007, 50, 80);
					}
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6850 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6850));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6850 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6850));
					}
					break;
				// The 2024 layout keeps the 2021 positions with a length of 6852. It is the only
				// year that reads the 2025 activity code fields.
				case 2024:
					// 6852 spaces, the 2024 record length.
					intesta = string.Concat(Enumerable.Repeat(" ", 6852));
					intesta = AggiornaValoriRedditi(attivita, intesta);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, AziendaCorrente.Anagrafica.CodiceFiscale, 16, 4);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 21);
					if (datiannuali.ModelloIvaAnnuale == "N")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "T")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "2", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "U")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
					else if (datiannuali.ModelloIvaAnnuale == "E")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
					if (datiannuali.ModelloIvaAnnuale == "N" || datiannuali.ModelloIvaAnnuale == "T" || datiannuali.ModelloIvaAnnuale == "Q")
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, 0.ToString("###0"), 4, 24);
					else
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);

					// The positions are unchanged, but the values come from different properties
					// of attivita than in the earlier years.
					if (swIvaAnagrafica)
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "X", 1, 29);
						// Atecofin2025, not Atecofin2007, fills the 6-character code field at 74.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.Atecofin2025, 6, 74);
						// DescrizioneAttivita2025 fills the 50-character description field at 80.
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, attivita.DescrizioneAttivita2025, 50, 80);
					}
					// The ForfetizzazioneIVA flag stays at 2185.
					if (datiannuali.RegimeIVA == "A" && !Libreria.FunzioniNumeriche.IsNullOrZero(datiannuali.ForfetizzazioneIVA))
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 2185);
					intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 2347);
					vociredditi = ListaVociRedditi.FirstOrDefault(x => x.Codice == "VH13");
					if (vociredditi != null)
					{
						DatiRedditi datiRedditi = CercaDatiModiva(vociredditi, attivita);
						if (datiRedditi != null && datiRedditi.Valore != 0)
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "1", 1, 3509);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "0", 1, 3509);
					}
					// Padded to 6852 and written.
					sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6852));
					// The "Q" second record follows the same rule as in the earlier years.
					if (datiannuali.ModelloIvaAnnuale == "Q")
					{
						intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, (++Intercalare).ToString("###0"), 4, 24);
						if (datiannuali.RegimeIVA == "A")
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "4", 1, 23);
						else
							intesta = Libreria.FunzioniStringhe.InserimentoValore(intesta, "3", 1, 23);
						// The copy uses the same 6852 length.
						sw.WriteLine(Libreria.FunzioniStringhe.PadRight(intesta, 6852));
					}
					// Leaves the switch. A year with no case falls through with nothing written
					// and Intercalare unchanged.
					break;
			}

		}
    }
}
