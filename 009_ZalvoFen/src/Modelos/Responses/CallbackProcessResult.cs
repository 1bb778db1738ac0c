namespace ZalvoFen.Modelos.Responses
{
    /// <summary>
    /// Resultado de KlapCallbackHandler.ProcessCallback: el callback aceptado, o el motivo del rechazo
    /// </summary>
    public class CallbackProcessResult
    {
        public bool Success { get; }
        public string ErrorMessage { get; }
        public KlapCallbackPayload Payload { get; }

        public CallbackProcessResult(KlapCallbackPayload payload)
        {
            Success = true;
            Payload = payload;
        }

        public CallbackProcessResult(string errorMessage)
        {
            Success = false;
            ErrorMessage = errorMessage;
        }
    }
}
