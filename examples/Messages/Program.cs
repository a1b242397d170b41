using System;

// Prints, for each number given, the message of each of the three message classes.
class Program
{
    static void Main(string[] args)
    {
        foreach (var arg in args)
        {
            int number = int.Parse(arg);
            Console.WriteLine($"{number} VBMetro.MessageProvider: {new VBMetro.MessageProvider().GetMessage(number)}");
            Console.WriteLine($"{number} VBMetro.VBMetro: {new VBMetro.VBMetro().GetMessage(number)}");
            Console.WriteLine($"{number} VBFramework.VBFramework: {new VBFramework.VBFramework().GetMessage(number)}");
        }
    }
}
