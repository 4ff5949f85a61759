-- DorneLio database: the tables, keys and stored procedure that the programs and plug-ins query,
-- and the rows they expect to find. INSTALL DATABASE in Database Setup drops and creates the
-- database, then imports this file into it; `mysql <db> < database.sql` does the same.
--
-- '2002-01-01 00:00:01' is the code's "never" date: an end_date holding it never expires, and a
-- track whose date_played/artist_played hold it counts as not played yet.
-- MyISAM tables: REPAIR DATABASE and OPTIMIZE DATABASE work on them; varchar(250) keeps the
-- utf8mb4 unique keys within MyISAM's 1000-byte key limit.

/*!40101 SET NAMES utf8mb4 */;

-- Music library. enabled: 1 playable, 0 disabled, -1 file missing (set by Utilities' verify).
CREATE TABLE `songs` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `path` varchar(250) NOT NULL DEFAULT '',
  `enabled` tinyint(4) NOT NULL DEFAULT 1,
  `start_date` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `end_date` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `play_limit` int(11) NOT NULL DEFAULT 0,
  `limit_action` tinyint(4) NOT NULL DEFAULT 0,
  `song_type` tinyint(4) NOT NULL DEFAULT 0,
  `id_subcat` int(11) NOT NULL DEFAULT 0,
  `id_genre` int(11) NOT NULL DEFAULT 0,
  `weight` decimal(10,2) NOT NULL DEFAULT 0,
  `duration` double NOT NULL DEFAULT 0,
  `cue_times` text NOT NULL DEFAULT '',
  `precise_cue` tinyint(4) NOT NULL DEFAULT 0,
  `artist` varchar(250) NOT NULL DEFAULT '',
  `original_artist` varchar(250) NOT NULL DEFAULT '',
  `title` varchar(250) NOT NULL DEFAULT '',
  `album` varchar(250) NOT NULL DEFAULT '',
  `composer` varchar(250) NOT NULL DEFAULT '',
  `year` varchar(10) NOT NULL DEFAULT '',
  `track_no` int(11) NOT NULL DEFAULT 0,
  `disc_no` int(11) NOT NULL DEFAULT 0,
  `publisher` varchar(250) NOT NULL DEFAULT '',
  `copyright` varchar(250) NOT NULL DEFAULT '',
  `isrc` varchar(50) NOT NULL DEFAULT '',
  `bpm` varchar(10) NOT NULL DEFAULT '',
  `comments` text NOT NULL DEFAULT '',
  `sweepers` text NOT NULL DEFAULT '',
  `album_art` varchar(250) NOT NULL DEFAULT '',
  `image` varchar(250) NOT NULL DEFAULT '',
  `buy_link` varchar(250) NOT NULL DEFAULT '',
  `overlay` tinyint(4) NOT NULL DEFAULT 0,
  `mood` varchar(50) NOT NULL DEFAULT '',
  `gender` varchar(50) NOT NULL DEFAULT '',
  `lang` varchar(50) NOT NULL DEFAULT '',
  `rating` tinyint(4) NOT NULL DEFAULT 0,
  `start_type` tinyint(4) NOT NULL DEFAULT 0,
  `end_type` tinyint(4) NOT NULL DEFAULT 0,
  `date_played` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `artist_played` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `tdate_played` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `tartist_played` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `count_played` int(11) NOT NULL DEFAULT 0,
  `date_modified` datetime DEFAULT NULL,
  PRIMARY KEY (`ID`),
  UNIQUE KEY `path` (`path`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Categories 1 to 11 are the built-in ones (Categories window: ID <= 11 can be neither renamed
-- nor deleted). Subcategories of category 3 are the sweeper categories. Folder import gives
-- each one the track type its name tells.
CREATE TABLE `category` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

INSERT INTO `category` (`ID`, `name`) VALUES
(1, 'Music 1'), (2, 'Music 2'), (3, 'Sweepers'), (4, 'Jingles 1'), (5, 'Jingles 2'),
(6, 'Commercials 1'), (7, 'Commercials 2'), (8, 'Music 3'), (9, 'Music 4'), (10, 'Music 5'),
(11, 'Internet Streams');

CREATE TABLE `subcategory` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `parentid` int(11) NOT NULL DEFAULT 0,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE `genre` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Scheduled events. type: 0 on a date, 1 on week days, 2 on week days at listed hours, 3 manual,
-- 4 at start-up. day/hours are '&'-separated lists; an unused date is '2002-01-01' and an unused
-- day/hours list is '&'. enabled holds 'True' or 'False'.
CREATE TABLE `events` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `type` tinyint(4) NOT NULL DEFAULT 0,
  `time` varchar(8) NOT NULL DEFAULT '00:00:00',
  `name` varchar(250) NOT NULL DEFAULT '',
  `date` date NOT NULL DEFAULT '2002-01-01',
  `day` varchar(50) NOT NULL DEFAULT '&',
  `hours` varchar(100) NOT NULL DEFAULT '&',
  `data` text NOT NULL DEFAULT '',
  `catID` int(11) NOT NULL DEFAULT 0,
  `enabled` varchar(5) NOT NULL DEFAULT 'True',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- A new event takes the first event category (the event editor preselects it), so one is there.
CREATE TABLE `events_categories` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

INSERT INTO `events_categories` (`ID`, `name`) VALUES (1, 'General');

-- Saved playlists; a name is saved once (INSERT IGNORE reuses it).
CREATE TABLE `playlists` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`),
  UNIQUE KEY `name` (`name`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Playlist entries in `ord` order. sID -100 marks an event whose ID is in swID; swplay/vtplay
-- -100 mean no sweeper/voice track. swfirst holds 'True' or 'False'.
CREATE TABLE `playlists_list` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `pID` int(11) NOT NULL DEFAULT 0,
  `sID` int(11) NOT NULL DEFAULT 0,
  `cstart` double NOT NULL DEFAULT 0,
  `cnext` double NOT NULL DEFAULT 0,
  `cend` double NOT NULL DEFAULT 0,
  `fin` double NOT NULL DEFAULT 0,
  `fout` double NOT NULL DEFAULT 0,
  `swID` int(11) NOT NULL DEFAULT 0,
  `swplay` double NOT NULL DEFAULT -100,
  `vtID` int(11) NOT NULL DEFAULT 0,
  `vtplay` double NOT NULL DEFAULT -100,
  `swfirst` varchar(5) NOT NULL DEFAULT 'False',
  `ord` int(11) NOT NULL DEFAULT 0,
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- AutoDJ rotations; a name is saved once (INSERT IGNORE reuses it).
CREATE TABLE `rotations` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`),
  UNIQUE KEY `name` (`name`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Rotation items in `ord` order. catID -100 request, -10 event (its ID in subID), -50 the query
-- in `data`. repeatRule holds 'True' or 'False'.
CREATE TABLE `rotations_list` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `pID` int(11) NOT NULL DEFAULT 0,
  `catID` int(11) NOT NULL DEFAULT 0,
  `subID` int(11) NOT NULL DEFAULT 0,
  `genID` int(11) NOT NULL DEFAULT 0,
  `selType` int(11) NOT NULL DEFAULT 0,
  `sweeper` int(11) NOT NULL DEFAULT 0,
  `repeatRule` varchar(5) NOT NULL DEFAULT 'False',
  `ord` int(11) NOT NULL DEFAULT 0,
  `data` text NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- The tracks waiting in the main playlist, rewritten by the player; AutoDJ skips them.
CREATE TABLE `queuelist` (
  `songID` int(11) NOT NULL DEFAULT 0,
  `artist` varchar(250) NOT NULL DEFAULT ''
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Play history, written by UpdateTracks.
CREATE TABLE `history` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `trackID` int(11) NOT NULL DEFAULT 0,
  `date_played` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `song_type` tinyint(4) NOT NULL DEFAULT 0,
  `id_subcat` int(11) NOT NULL DEFAULT 0,
  `id_genre` int(11) NOT NULL DEFAULT 0,
  `duration` double NOT NULL DEFAULT 0,
  `artist` varchar(250) NOT NULL DEFAULT '',
  `title` varchar(250) NOT NULL DEFAULT '',
  `album` varchar(250) NOT NULL DEFAULT '',
  `composer` varchar(250) NOT NULL DEFAULT '',
  `year` varchar(10) NOT NULL DEFAULT '',
  `publisher` varchar(250) NOT NULL DEFAULT '',
  `copyright` varchar(250) NOT NULL DEFAULT '',
  `isrc` varchar(50) NOT NULL DEFAULT '',
  `listeners` int(11) NOT NULL DEFAULT 0,
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Listener requests; AutoDJ plays the oldest unplayed one, UpdateTracks marks it played.
CREATE TABLE `requests` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `songID` int(11) NOT NULL DEFAULT 0,
  `username` varchar(250) NOT NULL DEFAULT '',
  `userIP` varchar(50) NOT NULL DEFAULT '',
  `message` text NOT NULL DEFAULT '',
  `requested` datetime NOT NULL DEFAULT '2002-01-01 00:00:01',
  `played` tinyint(4) NOT NULL DEFAULT 0,
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Cart sets and their buttons (swID = the song on button swButton, color = ARGB).
CREATE TABLE `carts` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `name` varchar(250) NOT NULL DEFAULT '',
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

CREATE TABLE `carts_list` (
  `ID` int(11) NOT NULL AUTO_INCREMENT,
  `pID` int(11) NOT NULL DEFAULT 0,
  `swID` int(11) NOT NULL DEFAULT 0,
  `swButton` int(11) NOT NULL DEFAULT 0,
  `color` int(11) NOT NULL DEFAULT 0,
  PRIMARY KEY (`ID`)
) ENGINE=MyISAM DEFAULT CHARSET=utf8mb4 COLLATE=utf8mb4_unicode_ci;

-- Called by the player for every track it starts (not teasers):
-- CALL UpdateTracks(songID, trackType, listeners, daysToKeepHistory, reducePriorityBy).
-- Stamps the song (and its artist) as played, counts the play, lowers its priority, applies its
-- play limit (limit_action 1 disable, 2 delete), writes the history row, marks its requests
-- played and, when daysToKeepHistory > 0, drops older history.
DELIMITER $$
CREATE PROCEDURE `UpdateTracks`(IN `pSongID` INT, IN `pSongType` INT, IN `pListeners` INT, IN `pDaysToKeep` INT, IN `pReduceBy` DOUBLE)
BEGIN
  DECLARE vArtist VARCHAR(250) CHARACTER SET utf8mb4 COLLATE utf8mb4_unicode_ci DEFAULT NULL;
  SELECT `artist` INTO vArtist FROM `songs` WHERE `ID` = pSongID LIMIT 1;
  UPDATE `songs` SET `date_played` = NOW(), `count_played` = `count_played` + 1,
    `weight` = GREATEST(`weight` - pReduceBy, 0) WHERE `ID` = pSongID;
  UPDATE `songs` SET `artist_played` = NOW() WHERE `ID` = pSongID OR (`artist` = vArtist AND vArtist <> '');
  INSERT INTO `history` (`trackID`, `date_played`, `song_type`, `id_subcat`, `id_genre`, `duration`, `artist`, `title`,
    `album`, `composer`, `year`, `publisher`, `copyright`, `isrc`, `listeners`)
    SELECT `ID`, NOW(), pSongType, `id_subcat`, `id_genre`, `duration`, `artist`, `title`, `album`, `composer`, `year`,
      `publisher`, `copyright`, `isrc`, pListeners FROM `songs` WHERE `ID` = pSongID;
  UPDATE `songs` SET `enabled` = 0 WHERE `ID` = pSongID AND `play_limit` > 0 AND `count_played` >= `play_limit` AND `limit_action` = 1;
  DELETE FROM `songs` WHERE `ID` = pSongID AND `play_limit` > 0 AND `count_played` >= `play_limit` AND `limit_action` = 2;
  UPDATE `requests` SET `played` = 1 WHERE `songID` = pSongID AND `played` = 0;
  IF pDaysToKeep > 0 THEN
    DELETE FROM `history` WHERE `date_played` < NOW() - INTERVAL pDaysToKeep DAY;
  END IF;
END$$
DELIMITER ;
