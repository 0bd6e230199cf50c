// Stand-in for iwantedue's OutlookStorage.Message: an Outlook message (.msg) read through MsgReader.
using System;
using System.IO;

namespace iwantedue.OutlookStorage
{
    public class Message : IDisposable
    {
        // The caller may close the stream as soon as this returns, so the body is read here.
        public Message(Stream storageStream)
        {
            using (var message = new MsgReader.Outlook.Storage.Message(storageStream))
                BodyRTF = message.BodyRtf;
        }

        // The message's rich text body; null when the message has none.
        public string BodyRTF { get; private set; }

        // The storage is already released at construction; nothing is left to free.
        public void Dispose() { }
    }
}
