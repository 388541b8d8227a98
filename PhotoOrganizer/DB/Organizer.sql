-- Schema of Organizer.sqlite, the photo organiser's catalogue. pbmSqliteHelper runs it each
-- time it opens the file; every statement leaves an existing table as it is.

-- One row per photo found in a source folder or downloaded from an account.
CREATE TABLE IF NOT EXISTS LatLongDetails (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    FileName TEXT,
    oldFileName TEXT,
    Lat TEXT,
    Lon TEXT,
    Img_Date TEXT,
    sourceFolderFullPath TEXT,
    sourceFolder_directory TEXT,
    sourceAccount_id TEXT,
    DestinationFolder TEXT,
    City TEXT,
    Country TEXT,
    Organized INTEGER NOT NULL DEFAULT 0
);

-- Photo addresses listed from Flickr and SmugMug albums.
CREATE TABLE IF NOT EXISTS pbmHttpUrl (
    pbmHttpUrlId INTEGER PRIMARY KEY AUTOINCREMENT,
    pbmUserEmail TEXT,
    sourceActUserId TEXT,
    url TEXT,
    accountType TEXT,
    photoId TEXT,
    checksum TEXT,
    checksumSimple TEXT,
    albumName TEXT,
    photoVideoTitle TEXT,
    photoVideoDate TEXT,
    folderId TEXT,
    downloaded INTEGER NOT NULL DEFAULT 0,
    organized INTEGER NOT NULL DEFAULT 0
);

-- Connected source folders (added_type 'folder') and accounts ('account').
CREATE TABLE IF NOT EXISTS FolderAccountDetails (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    added_type TEXT,
    folderOrUser_name TEXT,
    added_folderPath TEXT,
    account_type TEXT,
    user_id TEXT,
    access_token TEXT,
    auth_token TEXT,
    auth_token_secret TEXT
);

-- Known places for turning a photo's position into a city.
CREATE TABLE IF NOT EXISTS addressDatabase (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    City TEXT,
    Country TEXT,
    Lat REAL,
    Lon REAL,
    total REAL
);

-- Remembered e-mail sign-in of login.xaml.
CREATE TABLE IF NOT EXISTS MAC_Address (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    mac_address TEXT,
    platform TEXT,
    loginEmail TEXT,
    password TEXT,
    isRememberMe INTEGER NOT NULL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS SourcesAndDestinations (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    type TEXT,
    fullPath TEXT,
    userId TEXT,
    userName TEXT
);

-- Dated folders ("2015 Mar", with year and month) and places (no year).
CREATE TABLE IF NOT EXISTS OrganizedFolders (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    folderName TEXT,
    loginEmail TEXT,
    year TEXT,
    month TEXT
);

CREATE TABLE IF NOT EXISTS customFolders (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    folder_viewName TEXT,
    cityNames TEXT,
    startDate TEXT,
    endDate TEXT,
    photoCount INTEGER
);

-- The signed-in user of this machine.
CREATE TABLE IF NOT EXISTS userInfo (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    mac_id TEXT,
    platform TEXT,
    loginEmail TEXT,
    userInfo_Ts TEXT DEFAULT CURRENT_TIMESTAMP
);

CREATE TABLE IF NOT EXISTS destinationFolder (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    folderName TEXT,
    folderPath TEXT
);
