namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Resultado de una llamada de KlapClient: la respuesta del API, o el error
    /// </summary>
    public class OperationResult<T>
    {
        public bool Success { get; set; }
        public T Response { get; set; }
        public string ErrorMessage { get; set; }
    }
}
