/*
 * Holds the bindable state of the splash screen: the StatusSplash and LicenzaDUso texts, progress
 * bar visibility, download name and percentage, server name and an update-in-progress flag. Each
 * setter raises the inherited OnPropertyChanged. It also keeps the splash thread's Dispatcher,
 * which Dispose shuts down to end that thread's loop.
 */
using System;
using System.Windows.Threading;
using System.Windows;
using Libreria;

namespace Main
{
    public class SplashScreenViewModel : ZENRELORModel, IDisposable
    {
        private string _statusSplash = null;
        private string _licenzaduso = null;
        private Visibility visibilitaprogressbar = Visibility.Hidden;
        private string nomedownload;
        private byte? percentualeftp;
        private bool swaggiornamentoprogramma = false;
        private string nomeserver;
        /// <summary>
        /// Assigned on the splash thread after the window is shown, so it can still be null just
        /// after ShowSplashScreen returns.
        /// </summary>
        public SplashScreen ControlloUtente { get; set; }
        public WPFAggiornamentiMain WindowAggiornamenti { get; set; }
        public string StatusSplash
        {
            get { return _statusSplash; }
            set
            {
                // Only StatusSplash and LicenzaDUso skip notification when the value is unchanged;
                // the other setters notify on every assignment.
                if (_statusSplash == value) return;
                _statusSplash = value;
                OnPropertyChanged("StatusSplash");
            }
        }
        public string LicenzaDUso
        {
            get { return _licenzaduso; }
            set
            {
                if (_licenzaduso == value) return;
                _licenzaduso = value;
                OnPropertyChanged("LicenzaDUso");
            }
        }

        public Visibility VisibilitaProgressbar
        {
            get { return visibilitaprogressbar; }
            set { this.visibilitaprogressbar = value; OnPropertyChanged("VisibilitaProgressbar"); }
        }
        public string NomeDownload
        {
            get { return nomedownload; }
            set { this.nomedownload = value; OnPropertyChanged("NomeDownload"); }
        }
        public byte? PercentualeFtp
        {
            get { return percentualeftp; }
            set { this.percentualeftp = value; OnPropertyChanged("PercentualeFtp"); }
        }
        /// <summary>
        /// Indica che è in corso un aggiornamento del Main Program
        /// </summary>
        public bool swAggiornamentoProgramma
        {
            get { return swaggiornamentoprogramma; }
            set { this.swaggiornamentoprogramma = value; OnPropertyChanged("swAggiornamentoProgramma"); }
        }
        public string NomeServer
        {
            get { return nomeserver; }
            set { this.nomeserver = value; OnPropertyChanged("NomeServer"); }
        }
        #region disposing
        /// <summary>
        /// Set by SplashScreen.ShowSplashScreen to the dispatcher running the splash window's
        /// thread.
        /// </summary>
        public Dispatcher Dispatcher { get; set; }
        public void Dispose()
        { 
            if (this.Dispatcher != null)
            {
                // InvokeShutdown ends Dispatcher.Run on the splash thread so it can exit; clearing
                // the field makes a second Dispose do nothing.
                this.Dispatcher.InvokeShutdown();
                this.Dispatcher = null;
            }
        }
        #endregion
    }
}
