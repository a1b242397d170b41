/*
 * Returns a fixed text for a message number: 1 and 2 each have their own message.
 */
namespace VBMetro;

public sealed class VBMetro
{
    public VBMetro()
    {
    }

    public string GetMessage(int MessageNumber)
    {
        string message = string.Empty;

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
            // Any other number, including zero or negatives, gets a prompt, so the empty starting
            // value is never returned.
            default:
                {
                    message = "Please select message 1 or 2";
                    break;
                }
        }

        return message;
    }
}
