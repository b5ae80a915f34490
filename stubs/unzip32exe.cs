// Stand-in for the vendor's unzip32.dll installer (ss/unzip32.exe), built by stubs/sample.py
// with mcs: a managed program, since the file that sszip downloads has no execute bit and Mono
// starts managed programs without one. It installs nothing; it leaves its mark (<its path>.ran).
class Unzip32Setup
{
    static void Main()
    {
        string self = System.Reflection.Assembly.GetEntryAssembly().Location;
        System.IO.File.WriteAllText(self + ".ran", "ran\n");
    }
}
