/*
 * Builds the CU telematic file as fixed-width records: it picks the companies, names and opens the
 * output file, and writes one supplier header record A. For each selected company that has LA or
 * LD entries, it writes a B record and passes the C, D and H records to helper methods. It then
 * closes the file. The shared fields nomefile, file770 and the tot counters are set here.
 * StringaStampa is updated as progress text.
 */
using Libreria;
using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.DataAccess;
using System.Collections.ObjectModel;
using System.Linq;
using System.Text;
using System.IO;
using System.Windows;

namespace DichiarazioniAnnuali.VVModel {
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel {

		#region Metodi CU2017

		#region Creazione file CU2017 
		/// <summary>
		/// idld and idla being non-null marks a correction run; their counts then replace the
		/// frontespizio counts.
		/// </summary>
		public void CreaFileCU2017(ObservableCollection<InfoCud> idld, ObservableCollection<InfoCud> idla) {
			ObservableCollection<Aziende> aziendeSel = new ObservableCollection<Aziende>(AziendeFile);
			if (AziendaFile != null) aziendeSel = new ObservableCollection<Aziende>(aziendeSel.Where(x => x.Id == AziendaFile.Id));
			// A saved selection overrides the single-company filter, and ids with no matching
			// company are silently skipped.
			if (SelezioneAnagraficaFile != null) {
				aziendeSel = new ObservableCollection<Aziende>();
				foreach (var idazienda in SelezioneAnagraficaFile.SelezioniAnagraficheDettaglio) {
					var azi = AziendeFile.FirstOrDefault(x => x.Id == idazienda);
					if (azi != null) aziendeSel.Add(azi);
				}
			}
			// For example, AnnoRedditi 2016 gives "16", then 17, then "CUR17".
			string codentratelcu = "CUR" + (int.Parse(AnnoRedditi.ToString().Substring(2)) + 1);
			int? codfiscaleazienda = (AziendaFile != null) ? (int?)AziendaFile.Codice : null;
			string descrizionefile = null;
			if (idla != null || idld != null) {
				descrizionefile = "INTEGRAZIONE";
				// Any code other than A or S keeps INTEGRAZIONE, and a saved selection's
				// description overrides all three.
				if (TipoRettificaCU.Codice == "A") descrizionefile = "ANNULLAMENTO";
				if (TipoRettificaCU.Codice == "S") descrizionefile = "SOSTITUZIONE";
			}
			if (SelezioneAnagraficaFile != null) descrizionefile = SelezioneAnagraficaFile.Descrizione;
			nomefile = Entratel.NomeFileTelematici(codentratelcu, codfiscaleazienda, AnnoRedditi + 1, null, null, descrizionefile);
			file770 = new StreamWriter(nomefile);
			totb = 0;
			// The totals are reset before any record is written, so a second run does not carry
			// over counts.
			totd = 0; tote = 0; totf = 0; totg = 0; toth = 0; toti = 0; totj = 0; totc = 0;
			StringBuilder recordA = new StringBuilder("A" + filler(14) + "CUR17");
			if (StudioFornitore != null) {
				recordA.Append(StudioFornitore.TipoFornitore);
				recordA.Append(StudioFornitore.CodiceFiscale.PadRight(16));
			} else {
				recordA.Append(StudioCorrente.TipoFornitore);
				recordA.Append(StudioCorrente.CodiceFiscale.PadRight(16));
			}
			recordA.Append(filler(483));
			recordA.Append(new string(' ', 8));
			scrivirecord(file770, recordA);
			foreach (var azi in aziendeSel.OrderBy(x=>x.RagionprineVane)) {
				StringaStampa = "Creazione record di testata del volume";
				var frontespizio = provider.GetFrontespizioCU(azi.Id, AnnoRedditi);
				// Companies with both LA and LD null or zero get no B record at all.
				if (!frontespizio.NumeroLA.IsNullOrZero()|| !frontespizio.NumeroLD.IsNullOrZero()) {
					StringBuilder errore = new StringBuilder();
					// On failure the message is shown and only this company is skipped; the loop
					// continues.
					if (!provider.CanCreateFile(azi.Id, out errore)) {
						MessageBox.Show(errore.ToString());
					} else {
						var azist = provider.GetDatiAnagraficiAzienda(azi.Id, annoredditi);
						StringaStampa = "Creazione record tipo B " + azi.RagionprineVane;
						// This writes back to the Aziende object so that PadRight does not throw
						// on null.
						if (azi.CodiceFiscale == null) azi.CodiceFiscale = string.Empty;
						var recordB = new StringBuilder("B" + azi.CodiceFiscale.PadRight(16));
						recordB.Append("00000001");
						recordB.Append(filler(48));
						recordB.Append(InfoGlobali.CodiceFiscaleZENRELOR.PadRight(16));
						recordB.Append(" ");
						if (idla != null || idld != null) {
							// The two flags become "10" for A, "01" for S and "00" for other
							// codes.
							recordB.Append((TipoRettificaCU.Codice == "A") ? "1" : "0");
							recordB.Append((TipoRettificaCU.Codice == "S") ? "1" : "0");
						} else { recordB.Append("00"); }
						recordB.Append(provider.DatiAnagraficiAziendaCU2017(azi.Id, AnnoRedditi, frontespizio.EventiEccezionali));
						recordB.Append(string.Empty.PadRight(19));
						int percipienti;
						// For example, 3 LD entries with idla null give a count of 3, written as
						// "00000003".
						if (idld != null || idla != null) percipienti = (idld?.Count ?? 0) + (idla?.Count ?? 0);
						else percipienti = frontespizio.NumeroLD.ToInt() + frontespizio.NumeroLA.ToInt();
						recordB.Append(percipienti.ToString("00000000"));
						// The CT flag is forced to 0 in correction runs unless the code is R,
						// matching the condition that writes the C records below.
						if ((idld != null || idla != null) && TipoRettificaCU.Codice != "R") recordB.Append("0");
						else recordB.Append((frontespizio.swCT == true) ? "1" : "0");
						recordB.Append("1");
						recordB.Append(frontespizio.CodiceFiscaleIntermediario.PadRight(16));
						if (frontespizio.ImpegnoATrasmettere.HasValue) recordB.Append(frontespizio.ImpegnoATrasmettere.Value.ToString("0"));
						else recordB.Append("0");
						if (frontespizio.DataImpegno.HasValue) recordB.Append(frontespizio.DataImpegno.Value.ToString("ddMMyyyy"));
						else recordB.Append("00000000");
						recordB.Append((frontespizio.swFirmaIntermediario == true) ? "1" : "0");
						scrivirecord(file770, recordB);

						if (frontespizio.swCT == true && (idld == null && idla == null || TipoRettificaCU.Codice == "R")) {
							StringaStampa = "Creazione record di tipo C del volume " + azi.RagionprineVane;
							FileTelematicoCT(frontespizio, file770); //CU 2017 quadro CT
						}
						if (frontespizio.NumeroLD > 0) {
							StringaStampa = "Creazione record di tipo D del volume " + azi.RagionprineVane;
							// cfpercipiente is cleared before each helper so it starts with no
							// previous taxpayer code.
							cfpercipiente = string.Empty;
							FileTelematicoCULD2017(azi, file770, frontespizio.DataFirmaSostituto, idld);
						}
						if (frontespizio.NumeroLA > 0) {
							StringaStampa = "Creazione record di tipo H del volume " + azi.RagionprineVane;
							cfpercipiente = string.Empty;
							FileTelematicoCULA2017(azi, file770, frontespizio.DataFirmaSostituto, idla);
						}
					}
					file770.Flush();
				}
			}
			// The closing records are written before the final flush and close.
			ChiudiFileTelematicoCU(file770);
			file770.Flush();
			file770.Close();
		}
		#endregion

		#endregion
	}
}
