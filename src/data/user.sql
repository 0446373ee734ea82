-- user.dat: an empty database; coach files and rookie files start as copies of it
-- Built into the SQLite file user.dat in the output folder by the build (EVBEMEX.vbproj, target DataFiles).
-- All names are invented.
PRAGMA user_version = 1;
