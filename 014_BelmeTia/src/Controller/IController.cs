namespace BelmeTia.Controller
{
    /// <summary>
    /// A view controller that runs its flow when executed (implemented by AbstractViewController).
    /// </summary>
    public interface IController
    {
        void Execute();
    }
}
