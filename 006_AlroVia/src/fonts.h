// Character list of the controller font, between the comment marks below; none is listed, so no glyphs follow.
/*
*/
