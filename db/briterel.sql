-- The BRITEREL database, its user and tables. Load as root: mariadb < db/briterel.sql
CREATE DATABASE IF NOT EXISTS briterel;
CREATE USER IF NOT EXISTS 'briterel'@'localhost' IDENTIFIED BY 'briterel';
GRANT ALL ON briterel.* TO 'briterel'@'localhost';
USE briterel;

-- usertype is Admin or Standard; a Standard user sees the reviews of its department only.
CREATE TABLE IF NOT EXISTS users (
  username VARCHAR(50) NOT NULL PRIMARY KEY,
  password VARCHAR(50) COLLATE utf8mb4_bin NOT NULL,
  usertype VARCHAR(10) NOT NULL,
  department VARCHAR(50) NOT NULL
) DEFAULT CHARSET = utf8mb4;

-- One row a review: the twenty questions are rated 1 to 5; reviewusername is the capturer.
CREATE TABLE IF NOT EXISTS review (
  reviewid INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  remployeeid VARCHAR(20) NOT NULL,
  reviewempname VARCHAR(100) NOT NULL,
  rdepartment VARCHAR(50) NOT NULL,
  reviewdate DATE NOT NULL,
  reviewphase VARCHAR(50) NOT NULL,
  accomplishes_expected_workload TINYINT NOT NULL,
  performs_duties_responsibilities TINYINT NOT NULL,
  achievement_departmnt_goals TINYINT NOT NULL,
  provides_high_quality_products TINYINT NOT NULL,
  resourceful_innovative TINYINT NOT NULL,
  makes_timely_job_decisions TINYINT NOT NULL,
  organises_work_appropriately TINYINT NOT NULL,
  identifies_utilizes_resources TINYINT NOT NULL,
  self_directed TINYINT NOT NULL,
  demonstrates_flexibility TINYINT NOT NULL,
  accept_responsibility TINYINT NOT NULL,
  demonstrates_continuous_learning TINYINT NOT NULL,
  communicates_clearly TINYINT NOT NULL,
  receives_provide_contructive_feedback TINYINT NOT NULL,
  uses_appropriate_channels_communication TINYINT NOT NULL,
  actively_participate_contributes TINYINT NOT NULL,
  builds_cooperative_working_relationship TINYINT NOT NULL,
  promotes_and_support_diversity TINYINT NOT NULL,
  arrives_on_time TINYINT NOT NULL,
  follow_process_requesting_annual_leave TINYINT NOT NULL,
  reviewusername VARCHAR(50) NOT NULL
) DEFAULT CHARSET = utf8mb4;

INSERT IGNORE INTO users VALUES ('admin', 'admin', 'Admin', 'Administration');
