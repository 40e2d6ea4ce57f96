/*
 * Lets the operator answer a guest's service request. A double-click on a list row asks for
 * confirmation, collects a message or a reason, and posts the answer as JSON to a server whose
 * address comes from the registry. Only when the server accepts the answer does the control write
 * the new state through the view model and reload the list. The view model passed to the
 * constructor is both the DataContext and the object the buttons and the double-click call into.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using RichiestaServiziApp.VVModel;
using RichiestaServiziApp.DataAccess;
using System.Windows.Input;
using Controlli;
using RichiestaServiziApp.Model;
using System.Net;
using System.IO;
using Newtonsoft.Json;

namespace RichiestaServiziApp
{
	/// <summary>
	/// Logica di interazione per UCRichiestaServizApp.xaml
	/// </summary>
	public partial class UCRichiestaServizApp : UserControl
	{
		RichiestaServiziAppVVM model = null;

		public UCRichiestaServizApp()
		{
			InitializeComponent();
		}

		public UCRichiestaServizApp(RichiestaServiziAppVVM model)
		{
			InitializeComponent();
			this.model = model;
			this.DataContext = model;
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
			model.FiltraRichieste();
		}

		private void Button_Click_1(object sender, RoutedEventArgs e)
		{
			InfoGlobali.ChiudiPagina("RichiestaServiziApp");
		}

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
			if (listView1.SelectedItem == null)
				return;
			var richiesta = listView1.SelectedItem as InfoRichiesta;//Recupero le info su cui ho cliccato

			// Yes maps to true and No to false; Cancel or closing the box leaves esito null, and
			// the handler returns before anything is sent.
			bool? esito = null;
			var scelta = System.Windows.MessageBox.Show("Confermi la prenotazione del servizio?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
			switch (scelta)
			{
				case MessageBoxResult.None:
					break;
				case MessageBoxResult.OK:
					break;
				case MessageBoxResult.Cancel:
					break;
				case MessageBoxResult.Yes:
					esito = true;
					break;
				case MessageBoxResult.No:
					esito = false;
					break;
				default:
					break;
			}


			string labelCampoTesto = string.Empty;
			if(esito != null)
			{
				if(esito ==true)
				labelCampoTesto = "Messaggio al cliente";
				else
				labelCampoTesto = "Motivo del diniego";
			}
			else
			{
				return;
			}

			InputBox input = new InputBox(labelCampoTesto);
			input.ShowDialog();
			string testoPassato = input.ValoreStringa;

			// A confirmation sends Esito "OK" with the typed text in Messaggio, and a refusal
			// sends "KO" with the text in MotivoDiniego.
			Risposta risposta = new Risposta();
			risposta.Esito = esito == true ? "OK" : "KO";
			if(esito == true)
				risposta.Messaggio = testoPassato;
			else
				risposta.MotivoDiniego = testoPassato;
			risposta.IdRichiesta = richiesta.IdRichiesta;
			// The row's Stato is set before the call because CambiaStatoRichiesta later reads the
			// new state from this object: 1 for confirmed, 0 for refused.
			richiesta.Stato = esito == true ? 1 : 0;

			var esitoIntegrazione = PostApi<Response>(risposta);
			// A null result covers a failed call, a non-200 status or an empty body. In those
			// cases, and on "KO", the database keeps bridator old state.
			if(esitoIntegrazione == null || esitoIntegrazione.Esito == "KO") {
				MessageBox.Show("Errore:"+esitoIntegrazione?.Errori);
			}
            else
            {
				model.CambiaStatoRichiesta(richiesta);
				model.CaricaDatiRichieste();
			}

		}

		public T PostApi<T>(Object parameters)
		{
			T rispostaDeserializzata = default(T);
			string jsonOut = JsonConvert.SerializeObject(parameters);

			// ContentLength below must be the UTF-8 byte count, not the string length, since an
			// accented character takes more than one byte.
			var data = System.Text.Encoding.UTF8.GetBytes(jsonOut);
			// The app's server: the registry value IndirizzoRichiesteApp under the program's key, else the address given.
			string indirizzo = (Regedit.LeggiChiave(Regedit.TipoRegistro.CurrentUser, Regedit.ChiaveRegistro(), "IndirizzoRichiesteApp")
				?? Regedit.LeggiChiave(Regedit.TipoRegistro.LocalMachine, Regedit.ChiaveRegistro(), "IndirizzoRichiesteApp")
				?? "http://hotel-app.example").ToString().TrimEnd('/');
			// The trailing slash was trimmed above, so the path joins the address with exactly one
			// slash.
			var req = (WebRequest.Create(indirizzo + "/api/updateRequest") as HttpWebRequest);
			req.Method = "POST";
			req.ContentType = "application/json";
			req.ContentLength = data.Length;
			var stream = req.GetRequestStream();
			stream.Write(data, 0, data.Length);
			stream.Close();

			try
			{
				// HttpWebRequest throws a WebException for error statuses, and the catch writes it
				// to the console. A success status other than 200, such as 201, falls through
				// without deserializing. Both paths therefore return default(T), which is null for
				// a class like Response.
				using (var response = (HttpWebResponse)req.GetResponse())
				{
					if (response.StatusCode == HttpStatusCode.OK)
					{
						var reader = new StreamReader(response.GetResponseStream());
						var responseText = reader.ReadToEnd();
						rispostaDeserializzata = JsonConvert.DeserializeObject<T>(responseText);
					}
				}
			}
			catch (Exception ex)
			{
				Console.WriteLine(ex.Message);
			}
			return rispostaDeserializzata;
		}

		/// <summary>
		/// The JSON body of the POST. Newtonsoft writes these properties under their own names, and
		/// whichever of Messaggio and MotivoDiniego was not filled is sent as null.
		/// </summary>
		class Risposta
		{
			public int IdRichiesta { get; set; }

			public string Esito { get; set; }
			public string MotivoDiniego { get; set; }
			public string Messaggio { get; set; }
		}

	}
}
