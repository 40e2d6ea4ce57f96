/*
 * Wraps a function that takes a string as a WPF ICommand, with a separate predicate that decides
 * whether it can run.
 */
using System.Windows.Input;

namespace GestionePuntiAddebito.VVModel
{
    public class CommandConParametri : ICommand
    {
        /// <summary>
        /// Public and settable, so replacing Function later changes what both Execute and
        /// CanExecute do.
        /// </summary>
        public Func<string, int> Function { get; set; }
        private Func<object, bool> canExecuteMethod = null;
        public CommandConParametri(Func<string, int> funzione, Func<object, bool> canExecuteMethod)
        {
            this.Function = funzione;
            this.canExecuteMethod = canExecuteMethod;
        }

        /// <summary>
        /// Returns false while Function is null. Otherwise the predicate decides, so the predicate
        /// must be non-null whenever Function is set.
        /// </summary>
        public bool CanExecute(object parameter)
        {
            if (Function != null)
                return canExecuteMethod(parameter);

            return false;
        }
        /// <summary>
        /// A non-string parameter becomes null through the as cast, and the int that Function
        /// returns is discarded.
        /// </summary>
        public void Execute(object parameter)
        {
            if (Function != null)
            {
                var f = parameter as string;
                Function(f);
            }
        }

        /// <summary>
        /// Subscribers are forwarded to CommandManager.RequerySuggested, so WPF re-queries
        /// CanExecute on bridator own input events.
        /// </summary>
        public event EventHandler? CanExecuteChanged
        {
            add { CommandManager.RequerySuggested += value; }
            remove { CommandManager.RequerySuggested -= value; }
        }
    }
}
