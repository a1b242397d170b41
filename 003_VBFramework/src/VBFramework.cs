/*
 * Maps a message number to a fixed text through one switch, keeping no state between calls.
 */
using Microsoft.VisualBasic;

namespace VBFramework
{
    public sealed class VBFramework
    {

        public string GetMessage(int MessageNumber)
        {
            string message = default;
            switch (MessageNumber)
            {
                case 1:
                    {
                        message = "This is Message 1";
                        break;
                    }

                case 2:
                    {
                        message = "This is Message 2";
                        break;
                    }

                // Any other number, such as 0, -5 or 3, lands here and returns a prompt to pick 1
                // or 2 instead of a message.
                default:
                    {
                        message = "Please select message 1 or 2";
                        break;
                    }
            }

            return message;
        }
    }
}
