using System.Windows.Input;

namespace Controlli.Command
{
    /// <summary>
    /// Command of the view models: runs the given action, enabled while the predicate says so.
    /// WPF asks the predicate again whenever the CommandManager suggests a requery (focus, input).
    /// Dispose unhooks the controls bound to it, once a view model replaces it with a new one.
    /// </summary>
    public class DelegateCommand : ICommand, IDisposable
    {
        private readonly Action<object> _execute;
        private readonly Func<object, bool> _canExecute;
        private readonly List<EventHandler> _handlers = new List<EventHandler>();

        public DelegateCommand(Action<object> execute, Func<object, bool> canExecute)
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

            return _canExecute(parameter);
        }

        public event EventHandler CanExecuteChanged
        {
            add { CommandManager.RequerySuggested += value; _handlers.Add(value); }
            remove { CommandManager.RequerySuggested -= value; _handlers.Remove(value); }
        }

        public void Dispose()
        {
            foreach (EventHandler handler in _handlers)
                CommandManager.RequerySuggested -= handler;
            _handlers.Clear();
        }

        public void Execute(object parameter)
        {
            _execute(parameter);
        }
    }
}
