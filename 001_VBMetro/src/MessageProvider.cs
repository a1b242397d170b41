/*
 * Maps a message number to a fixed text, with a prompt for any number other than 1 or 2.
 */
namespace VBMetro
{
    public sealed class MessageProvider
    {
        public MessageProvider()
        {
        }

        public string GetMessage(int MessageNumber)
        {
            string myMessage = string.Empty;

            switch (MessageNumber)
            {
                case 1:
                    myMessage = "This is Message 1";
                    break;
                case 2:
                    myMessage = "This is Message 2";
                    break;
                // Any other number, such as 0, 3 or -1, lands here, so the empty initial value is
                // never returned.
                default:
                    myMessage = "Please select message 1 or 2";
                    break;
            }

            return myMessage;
        }
    }
}
