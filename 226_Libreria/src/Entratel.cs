/*
 * Checks a tax telematic file by locating Java and the control software through the registry and
 * running two Java steps chosen by form type, then returns the path of the report those steps
 * leave. It also builds the network path and name of a telematic file from a lookup row and the
 * caller's values. For the Java runs, Controllo switches the process working directory to the
 * installation's prog folder and restores it before each return that follows that switch.
 */
using System.Linq;
using System.Text;
using Libreria.DataContext;
using Libreria.Model;

namespace Libreria
{
	public static class Entratel
	{
		#region Funzioni

		/// <summary>
		/// Runs the agency control software on nomefilecompleto and returns the path of the .wri
		/// report under documenti\esito, named after the input file without bridator extension. Returns
		/// null when the file, the Java runtime or the Entratel installation is not found, or when
		/// either control step fails.
		/// </summary>
		public static string Controllo(string tipo, int anno, string nomefilecompleto)
		{
			System.IO.FileInfo fileinfo = new System.IO.FileInfo(nomefilecompleto);
			if (!fileinfo.Exists)
				return null;

			string nomefilebase = fileinfo.Name;

			// Strips the extension, so "F24_01.txt" with Extension ".txt" (4 chars) becomes
			// "F24_01"; a name without extension is kept whole.
			if (!string.IsNullOrEmpty(fileinfo.Extension))
				nomefilebase = nomefilebase.Substring(0, nomefilebase.Length - fileinfo.Extension.Length);

			string versioneJAVAinstallata = null;
			// The key is read twice: the first read only tests that it exists. A missing or empty
			// version ends the call with null.
			if (Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Runtime Environment\", "BrowserJavaVersion") != null)
				versioneJAVAinstallata = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Runtime Environment\", "BrowserJavaVersion").ToString();

			if (string.IsNullOrEmpty(versioneJAVAinstallata))
				return null;

			string cartellaJavaPlugin = null;
			// The plugin home is found under the subkey named by the version read above, and the
			// bin\java.exe below it is the program launched for every step.
			if (Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Plug-in\" + versioneJAVAinstallata, "JavaHome") != null)
				cartellaJavaPlugin = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\JavaSoft\Java Plug-in\" + versioneJAVAinstallata, "JavaHome").ToString();

			if (string.IsNullOrEmpty(cartellaJavaPlugin))
				return null;

			cartellaJavaPlugin += @"\bin\java.exe";

			string cartellaEntratelBase = null;
			// The install location from the uninstall entry is the root for the classpath and for
			// every input and output path built below.
			if (Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Entratel", "InstallLocation") != null)
				cartellaEntratelBase = Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, @"SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\Entratel", "InstallLocation").ToString();

			if (string.IsNullOrEmpty(cartellaEntratelBase))
				return null;

			// Heap options and a classpath of the current directory plus the prog folder are
			// prefixed to each command's arguments.
			string parametri = " -ms30M -mx800M -cp .;" + cartellaEntratelBase + "/prog/;";
			// The diagnostics (.dgn) go to esito and the checked copy (.dcm) to controllati. The
			// returned .wri is expected beside the .dgn.
			string filedgn = cartellaEntratelBase + @"\documenti\esito\" + nomefilebase + ".dgn";
			string filedcm = cartellaEntratelBase + @"\documenti\controllati\" + nomefilebase + ".dcm";
			string filewri = cartellaEntratelBase + @"\documenti\esito\" + nomefilebase + ".wri";
			string filewricartelladautenticare = cartellaEntratelBase + @"\documenti\daautenticare\";
			// Saved here so that each later return can put it back. The relative "." in the
			// classpath resolves against the directory set next.
			string cartellaCorrente = System.IO.Directory.GetCurrentDirectory();
			string comandoDos = string.Empty;

			System.IO.Directory.SetCurrentDirectory(cartellaEntratelBase + @"/prog/");

			// Matching ignores case. A type not listed runs no step and still returns the .wri
			// path.
			switch (tipo.ToUpper())
			{
				#region F24

				// Step one checks the input and writes .dgn and .dcm. Step two renders the .dgn.
				// If either step fails, the directory is restored and the call returns null.
				case "F24":
					comandoDos = parametri + " finanze.BQJCB102.main.CtrlFile " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					comandoDos = parametri + " finanze.BQJCB102.generale.MakeDgn " + filedgn;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}
					break;

				#endregion F24

				#region Modello 770 (77S)

				case "77S":
					// The class suffix is the last two digits of anno + 1: anno 2023 gives
					// "2024".Substring(2, 2) = "24", so M77S24. A year below 999 leaves fewer than
					// four digits and Substring throws.
					comandoDos = parametri + " finanze.IDTE.main.M77S" + (anno + 1).ToString().Substring(2, 2) + " " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					comandoDos = parametri + " it.finanze.entrate.sco.common.v2.Visual " + filedgn;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					break;

				#endregion Modello 770 (77S)

				#region Certificazione Unica (CU)

				case "CU":
					// Same year rule as the 770 case, with the MCUR prefix.
					comandoDos = parametri + " finanze.IDTE.main.MCUR" + (anno + 1).ToString().Substring(2, 2) + " " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					comandoDos = parametri + " it.finanze.entrate.sco.common.v2.Visual " + filedgn;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}
					break;

				#endregion Certificazione Unica (CU)

				#region INTRA

				case "INTRA":
					comandoDos = parametri + " finanze.INTRA.main.MINTRA " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					comandoDos = parametri + " finanze.INTRA.generale.StampaDiagnostici " + filedgn;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}
					break;

				#endregion INTRA

				#region IVC

				case "IVC":
					// The jar name follows the ";" that ends parametri directly, so it becomes one
					// more classpath entry.
					comandoDos = parametri + "V9TJU000.jar finanze.IDTE.main.MIVC10 " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					comandoDos = parametri + " finanze.IDTE.generale2010.Visual " + filedgn;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}
					break;

				#endregion IVC

				#region SPESOMETRO a01

				case "A21":
					comandoDos = parametri + " finanze.NSP.main.MNSP00 " + nomefilecompleto + " " + filedgn + " " + filedcm;
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}

					// The trailing " 1" is passed as an extra argument to the report step.
					comandoDos = parametri + " it.finanze.entrate.sco.modNSP.VisualSpesometro " + filedgn + " 1";
					if (!Varie.EseguiComandoDos(cartellaJavaPlugin, comandoDos))
					{
						System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
						return null;
					}
					break;

					#endregion SPESOMETRO a01
			}

			// Normal exit. The .wri path is returned without checking that the file exists.
			System.IO.Directory.SetCurrentDirectory(cartellaCorrente);
			return filewri;
		}

		public static string NomeFileTelematici(string codice, int? codiceazienda, int? anno, int? mese, string periodo, string altro)
		{
			// Root is \\server\share\Telematici\database\ from InfoGlobali, created if absent.
			StringBuilder nomefile = new StringBuilder(@"\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" + InfoGlobali.DatabaseCorrente + @"\");

			if (!System.IO.Directory.Exists(nomefile.ToString()))
				System.IO.Directory.CreateDirectory(nomefile.ToString());

			using (var db = new LibreriaFilesContext())
			{
				// Takes the first row with the given Codice. With no match the result is an empty
				// string, though the root folder has already been created.
				var modello = db.controllitelematici.FirstOrDefault(x => x.Codice == codice);
				if (modello != null)
				{
					nomefile.Append(modello.Cartella + @"\");

					if (!System.IO.Directory.Exists(nomefile.ToString()))
						System.IO.Directory.CreateDirectory(nomefile.ToString());

					// Example: company 12, year 2024, periodo "T", month 3, altro "X", extension
					// "txt" gives 00122024T03X.txt. Missing numbers become zeros of the same
					// width.
					if (codiceazienda.HasValue)
						nomefile.Append(codiceazienda.Value.ToString("0000"));
					else
						nomefile.Append("0000");

					if (anno.HasValue)
						nomefile.Append(anno.Value.ToString("0000"));
					else
						nomefile.Append("0000");

					// A null flag counts as not annual. Annual models write "A" in place of
					// periodo.
					if (modello.swAnnuale.GetValueOrDefault())
						nomefile.Append("A");
					else
						nomefile.Append(periodo);

					if (mese.HasValue)
						nomefile.Append(mese.Value.ToString("00"));
					else
						nomefile.Append("00");

					// A null altro or periodo appends nothing, so the name just gets shorter.
					nomefile.Append(altro);
					nomefile.Append("." + modello.Estenzione);

					return nomefile.ToString();
				}
			}

			return string.Empty;
		}

		#endregion Funzioni
	}
}
