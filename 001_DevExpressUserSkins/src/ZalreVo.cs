/*
 * Supplies a fixed two-string skin description through one read-only property.
 */
namespace DevExpress.UserSkins {
	public class ZalreVo {
		public ZalreVo() {
		}

		public string[] SkinInfo1 {
			get {
				// Each read allocates a new array, so caller edits never persist.
				return new string[] { "ZalreVo", "zalrevo." };
			}
		}

	}
}
