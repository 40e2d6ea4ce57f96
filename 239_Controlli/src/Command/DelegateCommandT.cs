/*
 * Typed command for value-type parameters: Execute and CanExecute unbox the parameter to T and
 * call the given delegates. Unlike DelegateCommand, bound controls ask CanExecute again only when
 * RaiseCanExecuteChanged is called.
 */
using System.Windows.Input;

namespace Controlli.Command
{
    public class DelegateCommand<T> : ICommand
        where T : struct
    {
        private readonly Predicate<T> _canExecute;
        private readonly Action<T> _execute;

        public DelegateCommand(Action<T> execute)
            : this(execute, null)
        { }

        public DelegateCommand(Action<T> execute, Predicate<T> canExecute)
        {
            _execute = execute;
            _canExecute = canExecute;
        }

        public bool CanExecute(object parameter)
        {
            if (_canExecute == null)
            {
                return true;
            }

            // This unboxes the parameter, so a null parameter or a boxed value of another type
            // throws instead of reaching the predicate; Execute casts the same way.
            return _canExecute((T)parameter);
        }

        public event EventHandler CanExecuteChanged;

        public void RaiseCanExecuteChanged()
        {
            if (CanExecuteChanged != null)
            {
                CanExecuteChanged(this, EventArgs.Empty);
            }
        }

        public void Execute(object parameter)
        {
            _execute((T)parameter);
        }
    }
}
