/*
 * Sets up the process-wide culture and theme at startup, and turns every unhandled UI-thread
 * exception into an XML report on a network share, shown to the user through ErroreWindow. When a
 * stack frame carries a file name, a single ZenrelorError is written. Otherwise one
 * ZenrelorException per exception in the InnerException chain is written. Marking the exception
 * handled keeps the application running after the report.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.Net.Mail;
using System.Reflection;
using System.Threading;
using System.Windows;
using System.Windows.Markup;
using System.Windows.Threading;
using System.IO;
using System.Xml.Serialization;
using System.Globalization;
using Libreria;
using Microsoft.EntityFrameworkCore.Infrastructure;

namespace Main
{
    /// <summary>
    /// Interaction logic for App.xaml
    /// </summary>
    public partial class App : Application
    {
		[Serializable]
		public class ZenrelorException
		{
            public string ErrorMessage { get; set; }
            public string StackTrace { get; set; }
            public string Source { get; set; }
            public string HelpLink { get; set; }
			public string TargetSiteName { get; set; } 
            public ZenrelorException() { }
            /// <summary>
            /// Reads message, trace, source and help link from the exception two levels down the
            /// InnerException chain, but takes the target site name from the first inner exception.
            /// </summary>
            public ZenrelorException(Exception ex)
			{
				ErrorMessage = ex.InnerException.InnerException.Message;
				StackTrace = ex.InnerException.InnerException.StackTrace;
				Source = ex.InnerException.InnerException.Source;
				HelpLink = ex.InnerException.InnerException.HelpLink;
				TargetSiteName = ex.InnerException.TargetSite.Name;
			}
			/// <summary>
			/// Builds an entry from a plain message, with empty strings in place of trace, source
			/// and help link.
			/// </summary>
			public ZenrelorException(string messaggio)
			{
				ErrorMessage = messaggio;
				StackTrace = string.Empty;
				Source = string.Empty;
				HelpLink = string.Empty;
			}
		}
		/// <summary>
		/// Flat, XmlSerializer-friendly record of the first frame that has source info, with the
		/// program release added.
		/// </summary>
		[Serializable]
        public class ZenrelorError
        {
            public string ErrorMessage { get; set; }
            public string FileLineNumber { get; set; }
            public string FileName { get; set; }	    
	        public string Method { get; set; }
            public string Release { get; set; }
            public ZenrelorError()
            {

            }
        }
        protected override void OnStartup(StartupEventArgs e)
        {
            // This runs before the thread culture is changed below, so WPF elements take their
            // language from the culture the process started with.
            FrameworkElement.LanguageProperty.OverrideMetadata(
               typeof(FrameworkElement),
               new FrameworkPropertyMetadata(
                   XmlLanguage.GetLanguage(
                   System.Globalization.CultureInfo.CurrentCulture.IetfLanguageTag)));
            // Merges the Aero theme into the application resources so the default control styles
            // come from it.
            ResourceDictionary MetroTheme = new ResourceDictionary();
            MetroTheme.Source = new Uri(
                    "/PresentationFramework.Aero;V3.0.0.0;31bf3856ad364e35;component/themes/aero.normalcolor.xaml",
                    UriKind.RelativeOrAbsolute);
            Application.Current.Resources.MergedDictionaries.Add(MetroTheme);
            System.Globalization.CultureInfo ci = new System.Globalization.CultureInfo("it-IT");

            //Formatta la data in modo italiano
            System.Globalization.DateTimeFormatInfo d = ci.DateTimeFormat;
            // With comma decimals and dot grouping, 1234.5 is formatted as 1.234,5 on this thread.
            ci.NumberFormat.NumberDecimalSeparator = ",";
            ci.NumberFormat.NumberGroupSeparator = ".";
            System.Globalization.CompareInfo myComp = new System.Globalization.CultureInfo("it-IT").CompareInfo;
            d.ShortDatePattern = "dd/MM/yyyy";
            d.DateSeparator = "/";
            // Both format culture and UI culture become the adjusted it-IT instance, with
            // dd/MM/yyyy short dates.
            System.Threading.Thread.CurrentThread.CurrentCulture = ci;
            System.Threading.Thread.CurrentThread.CurrentUICulture = ci;
            base.OnStartup(e);
        }

        /// <summary>
        /// Builds a report, writes it as XML, then blocks on a modal ErroreWindow until the user
        /// closes it.
        /// </summary>
        private void App_DispatcherUnhandledException(object sender, DispatcherUnhandledExceptionEventArgs e)
        {
            ZenrelorError err = null;
            List<ZenrelorException> Errori = new List<ZenrelorException>();
            StackTrace st = new StackTrace(e.Exception, true);
            StackFrame[] frames = st.GetFrames();

            string erroreLog = string.Empty;

            // Ricerca nel log il primo errore di programma
            StackFrame frame = null;
            // Frames carry a file name only when symbols are available. The first such frame gives
            // a single ZenrelorError; with none, the whole InnerException chain is logged.
            foreach (StackFrame f in frames)
            {
                if (f.GetFileName() != null && f.GetMethod() != null)
                {
                    frame = f;
                    break;
                }
            }

            if (frame != null && frame.GetFileName() != null)
            {
                // A non-empty erroreLog later selects the ZenrelorError serializer.
                erroreLog = e.Exception.Message + "! Errore occorso alla linea " + frame.GetFileLineNumber() + " del programma " + frame.GetFileName() + ". Metodo " + frame.GetMethod().Name;
                err = new ZenrelorError();
                err.ErrorMessage = e.Exception.Message;
                err.FileLineNumber = frame.GetFileLineNumber().ToString();
                err.FileName = frame.GetFileName();
                err.Method = frame.GetMethod().Name;
                err.Release = InfoGlobali.ReleaseProgramma;
            }
            else
            {
                Errori = CreaSegnalazioneErrori(e.Exception);

            }
            
            // Setting Handled stops WPF from ending the process.
            e.Handled = true;
   
            // Gives one folder per terminal under LogErrori on the shared server folder, created
            // if absent.
            string cartellalog = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\LogErrori\" + InfoGlobali.NomeTerminale + @"\";
            if (!Directory.Exists(cartellalog))
                Directory.CreateDirectory(cartellalog);
            // The timestamp contains colons, which Windows does not allow in file names, so they
            // are replaced with underscores both here and when the path is passed to ErroreWindow.
            string nomefile = cartellalog + @"errore" + DateTime.Now.ToString("ddMMyyyy HH:mm:ss") + ".xml";
            var fs = File.Open(nomefile.Replace(":", "_"), FileMode.Create);
            XmlSerializer xmlFormat = null;
            // The serializer type must match the object written, so the branch follows the one
            // chosen above.
            if (string.IsNullOrEmpty(erroreLog))
            {
                xmlFormat = new XmlSerializer(typeof(List<ZenrelorException>));
                xmlFormat.Serialize(fs, Errori);
            }
            else
            {
                xmlFormat = new XmlSerializer(typeof(ZenrelorError));
                xmlFormat.Serialize(fs, err);
            }
            
            fs.Close();

            var w = new ErroreWindow(nomefile.Replace(":", "_"), erroreLog);
            w.ShowDialog();
            fs.Dispose();

            return;
        }

        /// <summary>
        /// Walks the chain from the outermost exception inward, so a wrapper with one inner
        /// exception yields two entries, outer first.
        /// </summary>
        private List<ZenrelorException> CreaSegnalazioneErrori (Exception exception)
        {
            List<ZenrelorException> lista = new List<ZenrelorException>();
            Exception ex = exception;
            while (ex != null)
            {
                lista.Add(new ZenrelorException
                {
                    ErrorMessage = ex.Message,
                    HelpLink = ex.HelpLink,
                    Source = ex.Source,
                    StackTrace = ex.StackTrace,
                    TargetSiteName = ex.TargetSite.Name
                });
                ex = ex.InnerException;
            }
            return lista;
        }
    }
}
