/* Stands in for USER32.DLL ("user32", "USER32", "USER32.DLL"): the members the program calls.
 * RegisterHotKey / UnregisterHotKey (TopForm): there is no desktop hotkey service; both report success.
 * FindWindow / SetParent (StickyNoteForm): no "Program Manager" desktop window is found (0), and
 * SetParent changes nothing and returns 0.
 * SendMessageA (PrintableRichTextBox.FormatRange): no rich-edit renderer; EM_FORMATRANGE answers the
 * end of the requested character range, so a print job ends after its pages. */
#include <stddef.h>
#include <stdint.h>

int RegisterHotKey(void *hwnd, int id, int modifiers, int vk) { return 1; }

int UnregisterHotKey(void *hwnd, int id) { return 1; }

void *FindWindow(const char *class_name, const char *window_name) { return NULL; }

void *SetParent(void *child, void *new_parent) { return NULL; }

#define EM_FORMATRANGE (0x400 + 57)

/* The FORMATRANGE that PrintableRichTextBox copies to lParam: two handles, two RECTs, a CHARRANGE. */
struct format_range {
    void *hdc, *hdc_target;
    int rc[4], rc_page[4];
    int cp_min, cp_max;
};

intptr_t SendMessageA(void *hwnd, int msg, intptr_t wparam, intptr_t lparam)
{
    struct format_range *fr = (struct format_range *)lparam;
    if (msg == EM_FORMATRANGE && fr)
        return fr->cp_max;
    return 0;
}
