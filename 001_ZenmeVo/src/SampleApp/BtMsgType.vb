' Enumerates the message kinds: error, message, question and abort-retry.
Namespace SampleApp
Enum BtMsgType
    BtError
    BtMessage
    BtQuestion
    BtAbortRetry
End Enum
End Namespace
