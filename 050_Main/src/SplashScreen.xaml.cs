/*
 * Runs the splash screen on its own background STA thread with its own dispatcher loop, so it
 * keeps responding while the caller works. ShowSplashScreen blocks until that thread has built the
 * window and view model, then returns the view model. The view model's Dispatcher lets the caller
 * reach the splash thread and shut it down.
 */
using System.Windows;
using System.Windows.Threading;
using System.Threading;
using Libreria;

namespace Main
{
    /// <summary>
    /// Logica di interazione per SplashScreen.xaml
    /// </summary>

    public partial class SplashScreen : Window
    {
        public SplashScreen()
        {
            InitializeComponent();
            this.DataContext = new SplashScreenViewModel();
        }

        private static object splashScreenlockObj = new object();

        public static SplashScreenViewModel ShowSplashScreen()
        {
            // The lock makes concurrent callers wait, so only one splash thread starts at a time.
            lock (splashScreenlockObj)
            {
                SplashScreenViewModel vm = null;
                ManualResetEvent resetEvent = new ManualResetEvent(false);
                Thread thread = new Thread(() =>
                {
                    Dispatcher.CurrentDispatcher.BeginInvoke(new System.Action(() =>
                    {
                        SplashScreen splashScreen = new SplashScreen();

                        vm = (SplashScreenViewModel)splashScreen.DataContext;

                        vm.Dispatcher = Dispatcher.CurrentDispatcher;

                        // Signalled before Show, once vm and its Dispatcher are set, so the caller
                        // never receives a null model.
                        resetEvent.Set();

                        splashScreen.Show();
                        vm.ControlloUtente = splashScreen;
                    }));
                    Dispatcher.Run();
                }); 
                thread.SetApartmentState(System.Threading.ApartmentState.STA);
                thread.IsBackground = true;
                
                thread.Start();

                resetEvent.WaitOne();

                return vm;
            }
        }
    }
}
