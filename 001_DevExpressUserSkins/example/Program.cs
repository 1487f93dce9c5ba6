using System;
using DevExpress.UserSkins;

// Reads the skin descriptor the way a skin list does: entry 0 is the skin's name, entry 1 the
// prefix of its resources.
static class Program {
	static void Main() {
		string[] info = new ZalreVo().SkinInfo1;
		Console.WriteLine("Skin: " + info[0]);
		Console.WriteLine("Resource prefix: " + info[1]);
	}
}
